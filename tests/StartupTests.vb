Imports System.ComponentModel
Imports System.Resources

' Tests of what the start needs: the form resource sets the designers read, the installation
' password file the first login reads, and the cleanup after an update.
Public Class StartupTests

    ''' <summary>
    ''' Each entry must come back as the exact type the designer code casts it to. The icon is
    ''' looked up through ComponentResourceManager under "$this.Icon". The image only has to be
    ''' assignable to Image, so a Bitmap also passes.
    ''' </summary>
    <Fact>
    Public Sub FormResourcesGiveTheTypesTheDesignersCastTo()
        Dim oAssembly = GetType(Login).Assembly
        Dim oBlock As New ResourceManager("cynedex.WadTestblockMain", oAssembly)
        Assert.IsType(Of List(Of Integer))(oBlock.GetObject("coContact.Valences"))
        Assert.IsType(Of List(Of Color))(oBlock.GetObject("coContact.ItemsColor"))
        Assert.IsType(Of List(Of Font))(oBlock.GetObject("coContact.ItemsFont"))
        Assert.IsType(Of Dictionary(Of Integer, String))(New ResourceManager("cynedex.WadAdditionalQuestionsEdit", oAssembly).GetObject("frAna.TranslateContextMenuOptions"))
        Dim oLogin As New ComponentResourceManager(GetType(Login))
        Assert.IsType(Of Icon)(oLogin.GetObject("$this.Icon"))
        Assert.IsAssignableFrom(Of Image)(New ResourceManager("cynedex.WadBitmaps", oAssembly).GetObject("winalldatback"))
    End Sub

    ''' <summary>
    ''' Going by the outcomes asserted: a user name with a leading space or in capitals is still
    ''' admitted (1), a password differing only in case gives -3, and an unknown user gives -2.
    ''' </summary>
    <Fact>
    Public Sub InstallationPasswordFileAdmitsItsUsersAndRefusesOthers()
        Dim sFile As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "cynedexpwd.ini")
        Dim sError As String = ""
        Assert.Equal(1, WadCrypt.Login(sFile, "aldatra", "Aldatra-Start1", sError))
        Assert.Equal(1, WadCrypt.Login(sFile, " Chef", "Chef-Start1", sError))
        Assert.Equal(1, WadCrypt.Login(sFile, "ALLERGIE", "Allergie-Start1", sError))
        Assert.Equal(-3, WadCrypt.Login(sFile, "aldatra", "aldatra-start1", sError))
        Assert.Equal(-2, WadCrypt.Login(sFile, "nobody", "Chef-Start1", sError))
    End Sub

    ' The update's cleanup list deletes the file it marks with "@" (dkgUpdate.mdb) from the program
    ' folder.
    <Fact>
    Public Sub UpdateCleanupDeletesTheMarkedFile()
        ' The marked file and the Update folder are created in the program's base directory so the
        ' cleanup finds something to delete.
        Dim sBase As String = Directorys.GetBaseDirectory()
        Dim sFile As String = Path.Combine(sBase, "dkgUpdate.mdb")
        Directory.CreateDirectory(Path.Combine(sBase, "Update"))
        File.WriteAllText(sFile, "")
        Try
            ' GetUninitializedObject builds WinAlldat without running its constructor, so no form
            ' setup happens. SuppressFinalize keeps the finalizer from running on this half-built
            ' object. Only the language, progress bar and status label fields are filled; every
            ' other field stays at its default.
            Dim oMain As WinAlldat = CType(Runtime.Serialization.FormatterServices.GetUninitializedObject(GetType(WinAlldat)), WinAlldat)
            GC.SuppressFinalize(oMain)
            GetType(WinAlldat).GetField("oLanguage", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(oMain, New Language)
            oMain.prbStat = New ToolStripProgressBar
            oMain.lbStat2 = New ToolStripStatusLabel
            GetType(WinAlldat).GetMethod("UpdateUpdate", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oMain, Nothing)
            Assert.False(File.Exists(sFile))
        Finally
            File.Delete(sFile)
            Directory.Delete(Path.Combine(sBase, "Update"))
        End Try
    End Sub

End Class
