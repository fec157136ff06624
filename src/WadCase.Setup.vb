' A user control that shows one case of one patient and drives the dialogs for patient, free text,
' printing and searching around it. The constructor stores the connection, language and switches,
' and applies the options dictionary through the Options property, which derives colours, language
' id, sort order, NORVIVEX mode and the allowed consultation date range. It then fills the case
' list. The Load handler then adjusts labels and loads stations and relevance text. Nearly every
' button handler does nothing while bNewCase is set, and otherwise calls SaveCaseData before
' opening a dialog or printing, so pending edits are stored first. sActualCase and sActualPatient
' hold the current selection, with "-1" meaning none.
Partial Public Class WadCase
    Inherits System.Windows.Forms.UserControl

    Private tConnection As New DB_Connection
    Private dicPatient As New Dictionary(Of Integer, String)
    Private dicCasePatient As New Dictionary(Of String, String)
    Private dicCasePatientFull As New Dictionary(Of String, String)
    Private dicPatientPosition As New Dictionary(Of String, Integer)
    ''' <summary>
    ''' Current case id as text, "-1" while nothing is selected; the search reset and OpenPatient
    ''' test against this value.
    ''' </summary>
    Private sActualCase As String = "-1"
    Private sActualPatient As String = "-1"
    ''' <summary>
    ''' Set from the "SortLikeDortmund" option and passed to PopulateBlock wherever the block list
    ''' is rebuilt with the configured order.
    ''' </summary>
    Private bBlockSortOrder As Boolean = False
    Private sNewData As String = ""
    Private bChange As Boolean = False
    Private bBlockChange As Boolean = False
    Private bFilter As Boolean = False
    Private bCasePatientReduced As Boolean = False
    Private bQuestions As Boolean = False
    Private bAnamnese2 As Boolean = False
    Private bDataChange As Boolean = True
    Private dicTimeId As New Dictionary(Of String, String)
    Private bNorvivex As Boolean = False
    Private sOldValues As String = ""
    Private bTableIvdk As Boolean = False
    Private sRelevanceText As String = ""
    Private dicRelevanceId As New Dictionary(Of String, String)
    ''' <summary>
    ''' While True, the button handlers return at once, except the search, which then only skips
    ''' saving.
    ''' </summary>
    Private bNewCase As Boolean = False
    Private bHistoric As Boolean = False
    Private nStyle As Integer = 0
    ''' <summary>
    ''' Default used until the constructor overwrites it with its nAdmin argument.
    ''' </summary>
    Private nAdmin As Integer = 2
    Private bKisCaseId As Boolean = False
    Private bEnhancedSecurity As Boolean = False

    Private WithEvents frmCaseData As WadCaseData


    Private lstSubdata As New List(Of SUBDATA)
    Private tExportData As New KisExport.ExportData
    Private tExportData2 As New KisExport.ExportData2

    ''' <summary>
    ''' Each step appends a label and a reading of oStartTimer to the caller's sStartTimerLog before
    ''' it runs, so the log shows when each step started. InitializeComponent must run before the
    ''' Options setter, because that setter writes dtpConsultation.MinDate.
    ''' </summary>
    Public Sub New(ByVal tConnection As DB_Connection, ByVal nZoomFactor As Single, ByVal oOptions As Dictionary(Of String, Object), ByVal oLanguage As Language, ByVal bExtendedGender As Boolean, ByVal nAdmin As Integer, ByVal sPatientCountry As String, ByVal bKisCaseId As Boolean, ByVal bEnhancedSecurity As Boolean, ByRef oStartTimer As xxlTimer, ByRef sStartTimerLog As String)
        sStartTimerLog &= ("________________________________________________") & Environment.NewLine
        sStartTimerLog = sStartTimerLog + "Start frmWadCase New: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine

        sStartTimerLog = sStartTimerLog + "frmWadCase InitializeComponent: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
        InitializeComponent()

        sStartTimerLog = sStartTimerLog + "frmWadCase Set Params: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
        If Not oOptions Is Nothing Then
            ' The style is read here directly; the Options setter itself does not read "Style".
            If oOptions.ContainsKey("Style") Then nStyle = Convert.ToInt32(oOptions("Style"))
            Me.Options = oOptions
        End If

        Me.nAdmin = nAdmin
        Me.bEnhancedSecurity = bEnhancedSecurity
        Me.bExtendedGender = bExtendedGender
        Me.bKisCaseId = bKisCaseId
        Me.sPatientCountry = sPatientCountry

        ' Built from the argument, since Me.tConnection is assigned only a few lines later.
        oLogging = New WadLogging(tConnection)

        Me.oLanguage = oLanguage
        Me.tConnection = tConnection

        sStartTimerLog = sStartTimerLog + "frmWadCase EnableDisableButtons: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
        ' These three calls run last, after connection, language and switches are stored, and
        ' PopulateCase("") fills the case list with an empty string argument.
        EnableDisableButtons()

        sStartTimerLog = sStartTimerLog + "frmWadCase GetRelevanceCat: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
        GetRelevanceCat()

        sStartTimerLog = sStartTimerLog + "frmWadCase PopulateCase: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
        PopulateCase("")

        sStartTimerLog = sStartTimerLog + "End frmWadCase New: " & oStartTimer.TimerResultAutoExtended3 & Environment.NewLine
        sStartTimerLog &= ("________________________________________________") & Environment.NewLine

    End Sub

    Private Sub WadCase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim ev As New TextEventArgs

        ev.sText = oLanguage.CT("Start frmWadCase Load")
        RaiseEvent LogFile(Me, ev)

        tblBlock.ShowCellToolTips = False
        tblReaction.ShowCellToolTips = False

        ' NORVIVEX mode swaps wording in two labels. For pbBlock, removing "DKG" and "/" leaves
        ' runs of spaces: "A DKG / B" becomes "A   B" with three spaces, the first space replace
        ' makes it two and the second makes it one.
        If bNorvivex = True Then
            cbStatementOfAgreement.Text = cbStatementOfAgreement.Text.Replace("IVDK", "NORVIVEX DC")
            cbStatementOfAgreement.Text = cbStatementOfAgreement.Text.Replace("an den", "an das")
            pbBlock.Text = pbBlock.Text.Replace("DKG", "").Replace("/", "").Replace("  ", " ").Replace("  ", " ")
        End If

        ' Consultation dates may reach at most 90 days ahead of today; the lower bound comes from
        ' the "YearsOld" option.
        dtpConsultation.MaxDate = DateTime.Now.AddDays(90)

        ev.sText = oLanguage.CT("frmWadCase PopulateStation")
        RaiseEvent LogFile(Me, ev)

        PopulateStation()

        pbFilter1.Visible = False
        pbFilter2.Visible = False

        ev.sText = oLanguage.CT("frmWadCase GetRelevanceText")
        RaiseEvent LogFile(Me, ev)

        ' Kept in a field so the text is loaded once per Load.
        sRelevanceText = GetRelevanceText()

        ev.sText = oLanguage.CT("End frmWadCase Load")
        RaiseEvent LogFile(Me, ev)
    End Sub

#Region "Properties"
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Options() As Dictionary(Of String, Object)
        Get
            Options = oOptions
        End Get
        Set(ByVal oValue As Dictionary(Of String, Object))
            oOptions = oValue
            ' With Nothing all option-derived fields keep their previous values. Only bTableIvdk
            ' is recomputed, from the old bNorvivex.
            If Not oOptions Is Nothing Then
                If oOptions.ContainsKey("AlternatingRowsColor") = True Then
                    ' The option holds a packed ARGB integer; without it a pale yellow (254, 254,
                    ' 216) is used.
                    oAlternatingRowsColor = Color.FromArgb(oOptions("AlternatingRowsColor"))
                Else
                    oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
                End If

                If oOptions.ContainsKey("language") = True Then
                    ' Read through the Options getter, which returns the oOptions just assigned;
                    ' "2001" is the fallback language id.
                    sLanguageId = Options("language").ToString
                Else
                    sLanguageId = "2001"
                End If

                If oOptions.ContainsKey("SortLikeDortmund") = True Then
                    bBlockSortOrder = oOptions("SortLikeDortmund")
                Else
                    bBlockSortOrder = False
                End If

                If oOptions.ContainsKey("NORVIVEX") = True Then
                    bNorvivex = oOptions("NORVIVEX")
                Else
                    bNorvivex = False
                End If

                ' Any non-zero value turns the option on, so 1 and -1 both give True.
                If oOptions.ContainsKey("WithAnamnese2") = True Then
                    If Convert.ToInt32(oOptions("WithAnamnese2")) = 0 Then
                        bAnamnese2 = False
                    Else
                        bAnamnese2 = True
                    End If
                Else
                    bAnamnese2 = False
                End If

                If oOptions.ContainsKey("YearsOld") = True Then
                    ' The lower date bound is today minus YearsOld years, for example YearsOld = 5
                    ' allows dates back to five years ago; without the option the window is two
                    ' years.
                    dtpConsultation.MinDate = DateTime.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
                Else
                    dtpConsultation.MinDate = DateTime.Now.AddYears(-2)
                End If
            End If
            If bNorvivex = True Then
                bTableIvdk = False
            Else
                bTableIvdk = True
            End If
        End Set
    End Property

    ''' <summary>
    ''' Read-only view of the current case id, "-1" when none is selected.
    ''' </summary>
    Public ReadOnly Property ActualCase() As String
        Get
            ActualCase = sActualCase
        End Get
    End Property

    Public ReadOnly Property ActualPatient() As String
        Get
            ActualPatient = sActualPatient
        End Get
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property AlternatingRowColor() As Color
        Get
            AlternatingRowColor = oAlternatingRowsColor
        End Get
        Set(ByVal Value As Color)
            ' Rebuilds the block and relevance lists so the new colour shows; the block list is
            ' rebuilt with False here, not with bBlockSortOrder.
            oAlternatingRowsColor = Value

            PopulateBlock(False)
            PopulateRelevance()
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property ActualLanguage() As Language
        Get
            ActualLanguage = oLanguage
        End Get
        Set(ByVal Value As Language)
            ' Rebuilds the lists in the configured sort order and repeats the NORVIVEX label
            ' replacements done in WadCase_Load.
            oLanguage = Value
            PopulateBlock(bBlockSortOrder)
            PopulateRelevance()
            If bNorvivex = True Then
                cbStatementOfAgreement.Text = cbStatementOfAgreement.Text.Replace("IVDK", "NORVIVEX DC")
                cbStatementOfAgreement.Text = cbStatementOfAgreement.Text.Replace("an den", "an das")
                pbBlock.Text = pbBlock.Text.Replace("DKG", "").Replace("/", "").Replace("  ", " ").Replace("  ", " ")
            End If
        End Set
    End Property


#End Region

    ''' <summary>
    ''' In right-to-left layout both combo boxes are widened by the width of their filter button.
    ''' Otherwise their current Left is saved in nCoCaseLeft and nCoPatientLeft, and each box is
    ''' moved to its filter button's Left with the width changed by the distance moved. For example
    ''' coCase.Left = 100, Width = 200, pbFilter1.Left = 80 gives Width = 200 - 80 + 100 = 220 at
    ''' Left 80, so the right edge stays at 300.
    ''' </summary>
    Public Sub ChangeLanguage(ByVal bRight2Left As Boolean)
        Dim nColWidthCase As Integer
        Dim nColWidthPatient As Integer

        If bRight2Left = True Then
            nColWidthCase = coCase.Width + (pbFilter1.Right - pbFilter1.Left)
            nColWidthPatient = coPatient.Width + (pbFilter2.Right - pbFilter2.Left)
        Else
            ' These saved positions are what ChangeLanguageZoomPre and ChangeLanguageZoom restore
            ' later, so this branch has to run before either of them in left-to-right layout.
            nCoCaseLeft = coCase.Left
            nCoPatientLeft = coPatient.Left
            If nCoCaseLeft > pbFilter1.Left Then
                nColWidthCase = coCase.Width - pbFilter1.Left + nCoCaseLeft
            Else
                nColWidthCase = coCase.Width + pbFilter1.Left - nCoCaseLeft
            End If

            If nCoPatientLeft > pbFilter2.Left Then
                nColWidthPatient = coPatient.Width - pbFilter2.Left + nCoPatientLeft
            Else
                nColWidthPatient = coPatient.Width + pbFilter2.Left - nCoPatientLeft
            End If

            coCase.Left = pbFilter1.Left
            coPatient.Left = pbFilter2.Left
        End If

        coCase.Width = nColWidthCase
        coPatient.Width = nColWidthPatient

        Me.Refresh()
    End Sub

    ''' <summary>
    ''' Undoes the widening from ChangeLanguage for each combo box whose filter button is hidden. In
    ''' left-to-right layout it restores the saved Left and reverses the width change: continuing
    ''' the example, 220 + 80 - 100 = 200 at Left 100. In right-to-left layout it subtracts the
    ''' filter button width.
    ''' </summary>
    Public Sub ChangeLanguageZoomPre()
        Dim nColWidthCase As Integer
        Dim nColWidthPatient As Integer

        If pbFilter1.Visible = False Then
            If oLanguage.Right2Left = True Then
                nColWidthCase = coCase.Width - (pbFilter1.Right - pbFilter1.Left)
                coCase.Width = nColWidthCase
            Else
                If nCoCaseLeft > pbFilter1.Left Then
                    nColWidthCase = coCase.Width + pbFilter1.Left - nCoCaseLeft
                Else
                    nColWidthCase = coCase.Width - pbFilter1.Left + nCoCaseLeft
                End If
                coCase.Left = nCoCaseLeft
                coCase.Width = nColWidthCase
            End If
        End If

        ' Exit Sub here ends the method, so this must stay the last block; anything added below it
        ' would be skipped whenever pbFilter2 is visible.
        If pbFilter2.Visible = True Then Exit Sub
        If oLanguage.Right2Left = True Then
            nColWidthPatient = coPatient.Width - (pbFilter2.Right - pbFilter2.Left)
            coPatient.Width = nColWidthPatient
        Else
            If nCoPatientLeft > pbFilter2.Left Then
                nColWidthPatient = coPatient.Width + pbFilter2.Left - nCoPatientLeft
            Else
                nColWidthPatient = coPatient.Width - pbFilter2.Left + nCoPatientLeft
            End If
            coPatient.Left = nCoPatientLeft
            coPatient.Width = nColWidthPatient
        End If
    End Sub

    ''' <summary>
    ''' Same arithmetic as ChangeLanguageZoomPre, but applied to each combo box whose filter button
    ''' is visible.
    ''' </summary>
    Public Sub ChangeLanguageZoom()
        Dim nColWidthCase As Integer
        Dim nColWidthPatient As Integer

        If pbFilter1.Visible = True Then
            If oLanguage.Right2Left = True Then
                nColWidthCase = coCase.Width - (pbFilter1.Right - pbFilter1.Left)
                coCase.Width = nColWidthCase
            Else
                If nCoCaseLeft > pbFilter1.Left Then
                    nColWidthCase = coCase.Width + pbFilter1.Left - nCoCaseLeft
                Else
                    nColWidthCase = coCase.Width - pbFilter1.Left + nCoCaseLeft
                End If
                coCase.Left = nCoCaseLeft
                coCase.Width = nColWidthCase
            End If
        End If

        If pbFilter2.Visible = True Then
            If oLanguage.Right2Left = True Then
                nColWidthPatient = coPatient.Width - (pbFilter2.Right - pbFilter2.Left)
                coPatient.Width = nColWidthPatient
            Else
                If nCoPatientLeft > pbFilter2.Left Then
                    nColWidthPatient = coPatient.Width + pbFilter2.Left - nCoPatientLeft
                Else
                    nColWidthPatient = coPatient.Width - pbFilter2.Left + nCoPatientLeft
                End If
                coPatient.Left = nCoPatientLeft
                coPatient.Width = nColWidthPatient
            End If
        End If
    End Sub


#Region "Form Events"
    Private Sub pbNewCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNewCase.Click
        ' Every guarded handler below follows this pattern: do nothing while a new case is being
        ' entered, otherwise save the current case before acting.
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        NewCase()
    End Sub

    Private Sub pbRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRefresh.Click
        Dim ev As New TextEventArgs

        If bNewCase = True Then Exit Sub
        SaveCaseData()
        ' Order matters: save edits, import external data, reload the form, then tell the host
        ' through RefreshMenue so it can update its menu.
        ImportKis()
        RefreshForm()

        RaiseEvent RefreshMenue(Me, ev)
    End Sub

    Private Sub pbEditPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbEditPatient.Click
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        OpenPatient(False)
    End Sub

    Private Sub pbNewPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbNewPatient.Click
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        OpenPatient(True)
    End Sub

    Private Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        ' Cleared for the whole search and set back at the end; unlike the other handlers, a new
        ' case does not block the search but only skips the save.
        bDataChange = False

        If bNewCase = False Then SaveCaseData()
        SetFilter(dfSearch.Text)

        Try
            ' Items(0) throws when the filter left the patient list empty. The Catch then clears
            ' the selection to the "-1" sentinels, resets the type, plain-text and date controls,
            ' and reloads the lists.
            coPatient.Text = coPatient.Items(0).ToString
        Catch
            coCase.Text = ""
            coPatient.Text = ""
            coStation.Text = ""
            sActualCase = "-1"
            sActualPatient = "-1"
            rbTyp1.Checked = False
            rbTyp4.Checked = False
            cbPlainText.Checked = False
            ' Assigning MinDate and Value in one order can fail when the control's current range
            ' does not allow it, so the fallback sets Value first and then MinDate. The bound
            ' again comes from "YearsOld", or two years by default.
            Try
                If oOptions.ContainsKey("YearsOld") = True Then
                    dtpConsultation.MinDate = DateTime.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
                Else
                    dtpConsultation.MinDate = DateTime.Now.AddYears(-2)
                End If
                dtpConsultation.Value = DateTime.Now
            Catch
                dtpConsultation.Value = DateTime.Now
                If oOptions.ContainsKey("YearsOld") = True Then
                    dtpConsultation.MinDate = DateTime.Now.AddYears(Convert.ToInt32(oOptions("YearsOld")) * -1)
                Else
                    dtpConsultation.MinDate = DateTime.Now.AddYears(-2)
                End If
            End Try
            PopulateBlock(bBlockSortOrder)
            PopulateRelevance()
            PopulateCase("")
            EnableDisableButtons()
            bHistoric = False
        End Try
        bDataChange = True
    End Sub

    Private Sub pbDeleteSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDeleteSearch.Click
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        RemoveFilter()
    End Sub

    Private Sub pbAnanmese_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbAnanmese.Click
        OpenCaseData("tpAnamnese")
    End Sub

    Private Sub pbBlockPatient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbBlockPatient.Click
        OpenPatientBlock()
    End Sub

    Private Sub pbBlock_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbBlock.Click
        OpenBlock()
    End Sub

    Private Sub pbPlainText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPlainText.Click
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        OpenFreeText()
    End Sub

    Private Sub pbReaction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbReaction.Click
        OpenReaction()
    End Sub

    Private Sub pbRelevance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRelevance.Click
        OpenCaseData("tpRelevance")
    End Sub

    Private Sub pbDocumentation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbDocumentation.Click
        OpenCaseData("tpDocumentation")
    End Sub

    Private Sub pbQmCase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbQmCase.Click
        OpenQmCase()
    End Sub

    Private Sub pbPrintTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrintTest.Click
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        PrintTest()
    End Sub

    Private Sub pbPrintRelevance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrintRelevance.Click
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        PrintRelevance()
    End Sub

    ''' <summary>
    ''' Three print jobs run in sequence: the protocol without and then with the True flag, followed
    ''' by the findings.
    ''' </summary>
    Private Sub pbPrintProtocol_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbPrintProtocol.Click
        If bNewCase = True Then Exit Sub
        SaveCaseData()
        PrintProtocol(False)
        PrintProtocol(True)
        PrintFindings(True)
    End Sub

#End Region

    Public Sub OpenPatient(ByVal bNew As Boolean)
        ' Guarded by bNewCase here, unlike the button handlers, which exit instead, so a call from
        ' elsewhere while a new case is open skips only the save.
        If bNewCase = False Then SaveCaseData()

        If bNew = True Then
            frmPatient = New WadPatient(tConnection, Options, bExtendedGender, sPatientCountry, bEnhancedSecurity)
            frmPatient.ShowDialog()
            ' After a new patient is entered, the external case id dialog appears only when that
            ' feature is on and a real case is selected, that is sActualCase is neither blank nor
            ' "-1".
            If bKisCaseId = True AndAlso Not String.IsNullOrWhiteSpace(sActualCase) AndAlso sActualCase <> "-1" Then
                Using frmKisCaseId As New WadKisCaseId(sActualCase, tConnection, oOptions)
                    frmKisCaseId.ShowDialog()
                End Using
            End If
        Else
            ' Editing opens the current patient by sActualPatient, and UpdatePatientEntry then
            ' refreshes that patient's entry after the dialog closes.
            frmPatient = New WadPatient(tConnection, sActualPatient, Options, bExtendedGender, sPatientCountry, bEnhancedSecurity)
            frmPatient.ShowDialog()
            UpdatePatientEntry()
        End If
    End Sub

    ''' <summary>
    ''' Overload used from a QM case window. It saves without the bNewCase check and calls
    ''' SelectControl before the dialog opens. After the edit it updates the patient entry and calls
    ''' RefreshData on the calling WadQmCase so it shows the changes.
    ''' </summary>
    Public Sub OpenPatient(ByVal oWadQmCase As WadQmCase)
        SaveCaseData()
        frmPatient = New WadPatient(tConnection, sActualPatient, Options, bExtendedGender, sPatientCountry, bEnhancedSecurity)
        frmPatient.SelectControl()
        frmPatient.ShowDialog()
        UpdatePatientEntry()
        oWadQmCase.RefreshData()
    End Sub

    ''' <summary>
    ''' Both branches open free text category "99" and differ only in the last constructor flag,
    ''' which is True for a historic case. After the dialog closes, cbPlainText is refreshed from
    ''' HasFreeText(99), so the checkbox matches what was stored.
    ''' </summary>
    Public Sub OpenFreeText()
        If bHistoric = True Then
            Using frmFreeText As New WadFreeText(nStyle, tConnection, sActualCase, "99", Options, True)
                frmFreeText.ShowDialog()
                cbPlainText.Checked = HasFreeText(99)
            End Using
        Else
            Using frmFreeText As New WadFreeText(nStyle, tConnection, sActualCase, "99", Options, False)
                frmFreeText.ShowDialog()
                cbPlainText.Checked = HasFreeText(99)
            End Using
        End If
    End Sub

End Class
