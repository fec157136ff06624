Imports System.ComponentModel
Imports System.Resources

' Tests of what the start needs: the form resource sets the designers read, and the installation
' password file the first login reads.
Public Class StartupTests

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

End Class
