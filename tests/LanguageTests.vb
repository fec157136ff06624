' Tests of the Language class against a real Language.db3 beside the program (the test folder);
' each test makes a fresh file and removes it afterwards. The collection runs alone, because every
' form of the program reads that file while it exists.
<CollectionDefinition("LanguageDatabase", DisableParallelization:=True)>
Public Class LanguageDatabaseCollection
End Class

<Collection("LanguageDatabase")>
Public Class LanguageTests
    Implements IDisposable

    Private ReadOnly sFile As String = Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")

    ''' <summary>
    ''' xUnit builds a new instance for every test, so this deletes any Language.db3 left over from
    ''' an earlier test or run, and each test starts with no language database; Dispose deletes it
    ''' again after the test.
    ''' </summary>
    Public Sub New()
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If File.Exists(sFile) Then File.Delete(sFile)
    End Sub

    ''' <summary>
    ''' Creates the database through one Language instance and then returns a second instance, built
    ''' while the file already exists, so the returned object starts out reading the new database;
    ''' the caller disposes it.
    ''' </summary>
    Private Function NewDatabase() As Language
        Dim oLanguage As New Language
        Assert.True(oLanguage.CreateLanguageDatabase())
        Return New Language
    End Function

    ''' <summary>
    ''' Opens Language.db3 directly as SQLite with UTF-16 encoding, bypassing the Language class, so
    ''' tests can read and change the rows it wrote; the path must stay the same as sFile.
    ''' </summary>
    Private Shared Function Connection() As DB_Connection
        Dim tConnection As New DB_Connection
        tConnection.nDatabaseTypeIndex = DB_Connection.eDatabaseType.DB_SQLITE
        tConnection.sDataSource = Path.Combine(Directorys.GetBaseDirectory(), "Language.db3")
        tConnection.sExpandConnectionString = "UseUTF16Encoding=True"
        Return tConnection
    End Function

    ''' <summary>
    ''' Without a database, CT returns its argument unchanged and the default language is empty; the
    ''' file check shows that creating and disposing a Language does not create the file.
    ''' </summary>
    <Fact>
    Public Sub CTWithoutLanguageDatabaseGivesTheTextBack()
        Using oLanguage As New Language
            Assert.Equal("Patient speichern?", oLanguage.CT("Patient speichern?"))
            Assert.Equal("", oLanguage.GetDefaultLanguage())
        End Using
        Assert.False(File.Exists(sFile))
    End Sub

    <Fact>
    Public Sub CTAddsAnUnknownTextUnderItsKey()
        Using oLanguage As Language = NewDatabase()
            Assert.Equal("Deutsch", oLanguage.LanguageName)
            Assert.Equal("Testblock löschen?", oLanguage.CT("Testblock löschen?"))
        End Using
        Using dbLanguage As New Database(Connection(), "LANGUAGE_REPLACEMENTS")
            ' Rows are keyed by the MD5 hex hash of the text in CONTROL, so the lookup hashes the
            ' same string; an unknown text is stored once under the current language, with the
            ' text itself as both CONTROL_TEXT and REPLACEMENT.
            dbLanguage.SqlDataSet("SELECT [LANGUAGE], CONTROL_TEXT, REPLACEMENT FROM LANGUAGE_REPLACEMENTS WHERE CONTROL = '" & Crypt.GetMD5HashHex("Testblock löschen?") & "'")
            Assert.Equal(1, dbLanguage.DataRowCount)
            Dim asRow() As String = Nothing
            dbLanguage.GetDataRow(asRow, 0)
            Assert.Equal({"Deutsch", "Testblock löschen?", "Testblock löschen?"}, asRow)
        End Using
    End Sub

    <Fact>
    Public Sub CTGivesTheTranslationOfTheChosenLanguage()
        Using oLanguage As Language = NewDatabase()
            Dim oSettings As New Language.Languages
            oSettings.sActualLanguage = "English"
            ' The English settings row must exist before CT with "English" adds the row for
            ' "Sprache" under that language, which the UPDATE below then gives a translation.
            oLanguage.WriteLanguageSettings(oSettings)
            oLanguage.CT("Sprache", "English")
        End Using
        Using dbLanguage As New Database(Connection(), "")
            ' ExecuteSql returns an empty string when the statement succeeds.
            Assert.Equal("", dbLanguage.ExecuteSql("UPDATE LANGUAGE_REPLACEMENTS SET REPLACEMENT = 'Language' WHERE [LANGUAGE] = 'English' AND CONTROL = '" & Crypt.GetMD5HashHex("Sprache") & "'"))
        End Using
        Using oLanguage As New Language
            ' The default is set through a separate instance so that the next one, built
            ' afterwards, starts in English and shows that the choice was stored.
            oLanguage.SetDefaultLanguage("English")
        End Using
        Using oLanguage As New Language
            Assert.Equal("English", oLanguage.LanguageName)
            Assert.Equal("Language", oLanguage.CT("Sprache"))
            Assert.Equal("Sprache", oLanguage.CT("Sprache", "Deutsch"))
        End Using
    End Sub

    <Fact>
    Public Sub FormChangeLanguageWritesBackAndReappliesAText()
        Using oLanguage As Language = NewDatabase()
            Using oForm As Form = NewForm()
                ' The first call runs on a fresh form; after the label is edited, UpdateControls
                ' set to True makes the second call write the form's current text back to the
                ' database.
                oLanguage.FormChangeLanguage(oForm, "")
                oForm.Controls("lbName").Text = "Nachname"
                oLanguage.UpdateControls = True
                oLanguage.FormChangeLanguage(oForm, "")
            End Using
        End Using
        Using oLanguage As New Language
            Using oForm As Form = NewForm()
                ' A new Language and a new form with the label still "Name" show that the stored
                ' text is applied; the form title keeps "Patient".
                oLanguage.FormChangeLanguage(oForm, "")
                Assert.Equal("Nachname", oForm.Controls("lbName").Text)
                Assert.Equal("Patient", oForm.Text)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ExportThenImportBringsALanguageBack()
        Dim sExport As String = Path.Combine(Path.GetTempPath(), "LanguageExportTest.db3")
        Using oLanguage As Language = NewDatabase()
            Dim oSettings As New Language.Languages
            oSettings.sActualLanguage = "English"
            oLanguage.WriteLanguageSettings(oSettings)
            oLanguage.CT("Sprache", "English")
        End Using
        Using dbLanguage As New Database(Connection(), "")
            dbLanguage.ExecuteSql("UPDATE LANGUAGE_REPLACEMENTS SET REPLACEMENT = 'Language' WHERE [LANGUAGE] = 'English'")
            Using oLanguage As New Language
                Assert.True(oLanguage.Export(sExport))
            End Using
            ' With the English rows deleted directly, only Deutsch remains, so the later
            ' GetLanguages results show that Import alone restores English and its translation.
            dbLanguage.ExecuteSql("DELETE FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] = 'English'")
            dbLanguage.ExecuteSql("DELETE FROM LANGUAGE_REPLACEMENTS WHERE [LANGUAGE] = 'English'")
        End Using
        Using oLanguage As New Language
            Assert.Equal({"Deutsch"}, oLanguage.GetLanguages())
            Assert.True(oLanguage.Import(sExport, True))
            Assert.Equal({"Deutsch", "English"}, oLanguage.GetLanguages())
            Assert.Equal("Language", oLanguage.CT("Sprache", "English"))
        End Using
        File.Delete(sExport)
    End Sub

    ' Sprachen > Spracheinstellung: a new language typed with a trailing space is stored under the
    ' trimmed name together with the culture picked for it.
    <Fact>
    Public Sub NewLanguageNamedWithATrailingSpaceKeepsItsCulture()
        ' Only the file is needed here, so the returned instance is disposed at once.
        NewDatabase().Dispose()
        Using oDialogs As New DialogTimer, frmEdit As New EditLanguage
            frmEdit.Show()
            frmEdit.coLanguage.Text = "English "
            ' pbNew opens a SearchCulture dialog, which DialogTimer confirms by clicking its OK
            ' button.
            oDialogs.DialogAction = Sub(frm) CType(frm, SearchCulture).pbOk.PerformClick()
            frmEdit.pbNew.PerformClick()
        End Using
        ' The LIKE pattern would also match "English ", so the single row "English|127" shows that
        ' exactly one row exists and that its name was trimmed.
        Assert.Equal({"English|127"}, TestDatabase.Rows(Connection(), "SELECT [LANGUAGE], CULTURE_ID FROM LANGUAGE_SETTINGS WHERE [LANGUAGE] LIKE 'English%'"))
    End Sub

    ''' <summary>
    ''' Each call builds a new form with the title "Patient" and a label "lbName" reading "Name", so
    ''' a later form holds only what Language applies to it.
    ''' </summary>
    Private Shared Function NewForm() As Form
        Dim oForm As New Form
        oForm.Name = "LanguageTestForm"
        oForm.Text = "Patient"
        Dim lbName As New Label
        lbName.Name = "lbName"
        lbName.Text = "Name"
        oForm.Controls.Add(lbName)
        Return oForm
    End Function

End Class
