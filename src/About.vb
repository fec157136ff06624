Imports System.Reflection

''' <summary>
''' Über: shows what the assembly gives about the program (product, version, build date, copyright)
''' and the licence text passed by the caller.
''' </summary>
Public Class About

    Private oLanguage As New Language()
    Private sLicense As String = ""

    ''' <param name="sLicense">licence text; shown when not blank</param>
    ''' <param name="bFlag">passed by the callers; the about box does not use it</param>
    ''' <param name="nStyle">style of the calling window (Language.ControlStyle)</param>
    Public Sub New(ByVal sLicense As String, ByVal bFlag As Boolean, ByVal nStyle As Integer)
        Me.New(CType(nStyle, Language.ControlStyle), sLicense, bFlag, 0)
    End Sub

    Public Sub New(ByVal oStyle As Language.ControlStyle, ByVal sLicense As String, ByVal bFlag As Boolean, ByVal nVersion As Integer)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")
        If sLicense IsNot Nothing Then Me.sLicense = sLicense

        PopulateData()

    End Sub

    ''' <summary>
    ''' Product, version and build date come from the assembly. The build number counts the days
    ''' since 2000-01-01 and the revision the seconds since midnight / 2 (My/AssemblyInfo.vb).
    ''' </summary>
    Private Sub PopulateData()
        Dim oAssembly As [Assembly] = GetType(About).Assembly
        Dim oVersion As Version = oAssembly.GetName().Version

        Me.Text = oLanguage.CT("Über") & " " & Application.ProductName
        lbProduct.Text = Application.ProductName
        lbVersion.Text = oLanguage.CT("Version") & " " & oVersion.ToString()
        lbDate.Text = oLanguage.CT("Erstellt am") & " " & New Date(2000, 1, 1).AddDays(oVersion.Build).AddSeconds(oVersion.Revision * 2).ToString("g")

        Dim oCopyright As AssemblyCopyrightAttribute = CType(Attribute.GetCustomAttribute(oAssembly, GetType(AssemblyCopyrightAttribute)), AssemblyCopyrightAttribute)
        If oCopyright IsNot Nothing Then lbCopyright.Text = oCopyright.Copyright Else lbCopyright.Text = ""

        If IsMono() Then
            lbFramework.Text = "Mono " & GetMonoRuntimeVersion()
        Else
            lbFramework.Text = ".NET " & Environment.Version.ToString()
        End If

        dfLicense.Text = sLicense
        dfLicense.Visible = Not String.IsNullOrWhiteSpace(sLicense)
    End Sub

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        Me.Close()
    End Sub

    Private Sub About_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If oLanguage IsNot Nothing Then oLanguage.Dispose()
    End Sub

End Class
