' Launcher form that opens a series of dialogs from its buttons. The constructor applies an
' optional style from the options dictionary, stores the connection and options, and fills its
' labels with the current language, the program zoom and the desktop DPI zoom, each translated
' through Language.CT. Each button handler then builds one dialog with fixed arguments (empty
' strings, zeros, DateTime.Now, literal flags) and passes it to LShow; the About and Wait handlers
' call Show directly instead. Handlers that need data pass the tConnection and oOptions fields, so
' those dialogs get whatever the constructor received, including Nothing.
Partial Public Class WadBaseLanguage
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True in the constructor when either the program zoom or the Windows zoom differs from
    ''' 100 percent, and left False when both are exactly 100.
    ''' </summary>
    Private bMessage As Boolean = False

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If oOptions IsNot Nothing Then
            ' The style is applied only when options are given and contain "Style"; the stored
            ' value must convert to Language.ControlStyle, otherwise CType throws and construction
            ' fails.
            If oOptions.ContainsKey("Style") Then
                Using oLanguage As New Language()
                    oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
                    ' The style is set on the Language instance before FormChangeStyle runs, and
                    ' the Using block disposes that instance right afterwards.
                    oLanguage.FormChangeStyle(Me, Language.ControlStyle.Standard)
                End Using
            End If
            Me.oOptions = oOptions
        End If
        Me.tConnection = tConnection
        ' This assignment runs whether or not options were given, so oOptions always ends up equal
        ' to the parameter, and a Nothing passed here reaches every dialog that takes oOptions.
        Me.oOptions = oOptions
        pbAll.BackColor = Color.Red

        Using oLanguage As New Language
            ' LanguageName is set before any CT call, so every caption translated in this block
            ' uses the default language.
            Dim LangName As String = oLanguage.GetDefaultLanguage
            oLanguage.LanguageName = LangName
            Me.Text = oLanguage.CT("Sprachdatenbank füllen")

            lbLanguage.Text = oLanguage.CT("Aktuelle Sprache:") & " " & LangName
            ' The zoom factor is scaled to a whole percentage: a factor of 1.0 gives 100 and
            ' leaves bMessage alone, while 1.25 gives 125 and sets it.
            Dim iZ As Integer = Convert.ToInt32(oLanguage.GetZoomSetting * 100.0)
            If iZ <> 100 Then
                bMessage = True
            End If
            lbZoom.Text = oLanguage.CT("Aktueller Zoom:") & " " & iZ.ToString & "%"
            Dim iWindowsZoom As Integer = DesktopDpiZoom()
            If iWindowsZoom <> 100 Then
                bMessage = True
            End If
            lbWindowsZoom.Text = oLanguage.CT("Windows Zoom:") & " " & iWindowsZoom.ToString & "%"

            ' The radio buttons' designer text serves as the translation key, so changing those
            ' captions in the designer changes which entries CT looks up.
            rbDefault.Text = oLanguage.CT(rbDefault.Text)
            rbText.Text = oLanguage.CT(rbText.Text)
            rbTextPosition.Text = oLanguage.CT(rbTextPosition.Text)
        End Using


    End Sub

    Private Sub PushButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton1.Click
        ' About is opened with Show directly rather than through LShow like the other buttons.
        Dim tForm As New [About](False, True, 0)
        tForm.Show()

    End Sub

    Private Sub PushButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton2.Click
        Dim tForm As New EditLanguage
        LShow(tForm)
    End Sub

    Private Sub PushButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton3.Click
        Dim tForm As New EditLanguageAlign("", 0)
        LShow(tForm)
    End Sub

    Private Sub PushButton4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton4.Click
        ' The size of this form at the moment of the click is passed to EditLanguagePos.
        Dim tForm As New EditLanguagePos(True, Me.Size, 0)
        LShow(tForm)
    End Sub

    Private Sub PushButton5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton5.Click
        Dim tForm As New ErrorLog("", 0)
        LShow(tForm)
    End Sub

    Private Sub PushButton6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton6.Click
        Dim tForm As New Login
        LShow(tForm)
    End Sub

    Private Sub PushButton7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton7.Click
        Dim tForm As New Login2()
        LShow(tForm)
    End Sub

    Private Sub PushButton8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton8.Click
        Dim tForm As New Params("", "", "")
        LShow(tForm)
    End Sub

    Private Sub PushButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton9.Click
        Dim tForm As New PreviewPrint(Nothing, 0)
        LShow(tForm)
    End Sub

    Private Sub PushButton10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton10.Click
        Dim tForm As New SearchCulture(0)
        LShow(tForm)
    End Sub

    Private Sub PushButton42_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton42.Click
        ' Systeminfo receives the shared connection together with zero and empty-string arguments.
        Dim tForm As New Systeminfo(tConnection, 0, "", 0)
        LShow(tForm)
    End Sub

    Private Sub PushButton41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton41.Click
        Dim tForm As New Wait
        tForm.Show()
        ' The wait form is closed in the same handler right after Sleep returns, so it stays
        ' visible only for the duration of that call.
        Sleep(2)
        tForm.Close()
    End Sub

    Private Sub PushButton20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton20.Click
        Dim tForm As New WadAdditionalQuestionsEdit(tConnection, oOptions, 0)
        LShow(tForm)
    End Sub

    Private Sub PushButton55_Click(ByVal sender As Object, ByVal e As EventArgs) Handles PushButton55.Click
        Dim tForm As Form
        ' The variable is typed as Form, so only Form members are reachable here; LShow receives
        ' it the same way as the strongly typed forms.
        tForm = New WadAdditionalQuestionsImput(False, 0)
        LShow(tForm)
    End Sub

    Private Sub PushButton19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton19.Click
        Dim tForm As New WadBlock(tConnection, "", oOptions, DateTime.Now)
        LShow(tForm)
    End Sub

    Private Sub PushButton18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton18.Click
        Dim tForm As New WadBlockList(tConnection, oOptions)
        LShow(tForm)
    End Sub

    Private Sub PushButton17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton17.Click
        Dim tForm As New WadBlockSelect(tConnection, oOptions, True)
        LShow(tForm)
    End Sub

    Private Sub PushButton16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton16.Click
        ' PushButton16 and PushButton15 build WadCaseData with identical arguments except the
        ' ninth, False here and True in the other handler, so the two buttons open the same dialog
        ' in the two states of that flag.
        Dim tForm As New WadCaseData("tpAnamnese", tConnection, "", "", oOptions, True, 4, DateTime.Now, False, DateTime.Now, DateTime.Now, True, False, True, False)
        LShow(tForm)
    End Sub

    Private Sub PushButton15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton15.Click
        ' Same call as in PushButton16 with the ninth argument set to True.
        Dim tForm As New WadCaseData("tpAnamnese", tConnection, "", "", oOptions, True, 4, DateTime.Now, True, DateTime.Now, DateTime.Now, True, False, True, False)
        LShow(tForm)
    End Sub


    Private Sub PushButton14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton14.Click
        Dim tForm As New WadChangePWD(0, "", "", False, True)
        LShow(tForm)
    End Sub

    Private Sub PushButton13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton13.Click
        ' The admin password dialog takes the same first five arguments as the one in
        ' PushButton14, plus one more True flag.
        Dim tForm As New WadChangePWDAdmin(0, "", "", False, True, True)
        LShow(tForm)
    End Sub

    Private Sub PushButton12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton12.Click
        Dim tForm As New WadDkgUpdate(tConnection, oOptions, "", "", False)
        LShow(tForm)
    End Sub

    Private Sub PushButton11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton11.Click
        ' A new empty DataSet is passed, so the dialog starts without any tables supplied by this
        ' form.
        Dim tForm As New WadDoubleTesting(tConnection, oOptions, New DataSet, "")
        LShow(tForm)
    End Sub

    Private Sub PushButton38_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton38.Click
        Dim tForm As New WadErrorLog(tConnection, oOptions)
        LShow(tForm)
    End Sub

    Private Sub PushButton37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton37.Click
        Dim tForm As New WadExport(tConnection, oOptions, "", 0, 0, False, True)
        LShow(tForm)
    End Sub

    Private Sub PushButton58_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton58.Click
        Dim tForm As New WadKisCaseId("", tConnection, oOptions)
        LShow(tForm)
    End Sub

    Private Sub PushButton36_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton36.Click
        Dim tForm As New WadFreeText()
        LShow(tForm)
    End Sub

    Private Sub PushButton35_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton35.Click
        Dim tForm As New WadJob(tConnection, oOptions, False)
        LShow(tForm)
    End Sub

    Private Sub PushButton44_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton44.Click
        Dim tForm As New WadJobNorvivex(tConnection, oOptions, "", False, "", "", False, False)
        LShow(tForm)
    End Sub

    Private Sub PushButton30_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton30.Click
        Dim tForm As New WadOptions(tConnection, oOptions, "", 0, 0, 0, True)
        LShow(tForm)
    End Sub

    Private Sub PushButton29_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton29.Click
        Dim tForm As New WadPatient(tConnection, oOptions, True, "", True)
        LShow(tForm)
    End Sub

    Private Sub PushButton28_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton28.Click
        Dim tForm As New WadPatientBlock(tConnection, "", oOptions, "")
        LShow(tForm)
    End Sub

    Private Sub PushButton61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton61.Click
        ' Unlike most handlers here, this one passes 1 rather than 0 as its numeric argument.
        Dim tForm As New WadPseudonymization(tConnection, oOptions, 1, False, False)
        LShow(tForm)
    End Sub

    Private Sub PushButton27_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PushButton27.Click
        Dim tForm As New WadQm(tConnection, oOptions, False, False, False)
        LShow(tForm)
    End Sub
End Class
