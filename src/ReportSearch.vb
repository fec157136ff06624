' A search dialog over a Report. The constructor records where the report currently is: its
' ActualGuid and the selected index of its primary-key combo box. Load fills the field list and
' the date range. The search button calls oReport.Search, which returns a dictionary mapping hit
' positions to key strings. The nuActual spinner then steps through the hits one by one, loading
' each with LoadData, and the arrow buttons only move that spinner. If the form is closed any way
' other than mnuClose, the report goes back to the record it showed when the dialog opened.
Partial Public Class ReportSearch

#Region " Variables "
    Dim oLanguage As New Language
    Dim WithEvents oReport As Report
    Dim sGuidStore As String = ""
    Dim nActualPrimaryKeyIndex As Integer
    ''' <summary>
    ''' Keys are zero-based hit positions while nuActual counts from 1, so every lookup subtracts
    ''' one: spinner value 3 loads dicSearch(2).
    ''' </summary>
    Dim dicSearch As New Dictionary(Of Integer, String)
    ''' <summary>
    ''' Only mnuClose sets this; while it stays False, FormClosing restores the report's original
    ''' record.
    ''' </summary>
    Dim bClose As Boolean = False
#End Region

    Public Sub New(ByRef oReport As Report, ByVal oStyle As Language.ControlStyle)
        InitializeComponent()
        oLanguage.Style = oStyle
        oLanguage.FormChangeLanguage(Me, "")
        Me.oReport = oReport
        sGuidStore = oReport.ActualGuid
        If oReport.GetPrimayKeyListControl IsNot Nothing Then
            ' This index is written back to the combo box in FormClosing.
            nActualPrimaryKeyIndex = CType(oReport.GetPrimayKeyListControl(), Controls1.ComboBox).SelectedIndex
        End If
        ' The option starts checked for an Encripted report and is passed negated to Search.
        mnuLongValueSearch.Checked = oReport.Encripted
        Me.MinimumSize = Me.Size
        ' The width can grow to 800 pixels, but the height stays fixed at its initial value.
        Me.MaximumSize = New Size(800, Me.Height)
    End Sub

    Private Sub ReportSearch_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.MinimumSize = Me.Size
        ' A maximum of 0 keeps the spinner at 0 until a search has produced hits.
        Me.nuActual.Maximum = 0
        Me.lbStatus.Text = oLanguage.CT("Gefundene Datensätze") & " : 0"
        Me.coFieldname.DataSource = oReport.GetSearchFieldNames(True, True)
        Me.coFieldname.SelectedIndex = 0
        ' Each Value assignment fires the ValueChanged handlers below, which already bind the
        ' other picker. The explicit bounds then clamp both pickers to the report's stored date
        ' range. Any exception leaves the pickers unchanged without notice.
        Try
            Me.dtpFrom.Value = oReport.GetMinDateAdded(False)
            dtMinDate = dtpFrom.Value
            Me.dtpTo.Value = oReport.GetMaxDateAdded(False)
            dtMaxDate = dtpTo.Value
            Me.dtpFrom.MinDate = dtpFrom.Value
            Me.dtpFrom.MaxDate = dtpTo.Value
            Me.dtpTo.MinDate = dtpFrom.Value
            Me.dtpTo.MaxDate = dtpTo.Value
        Catch ex As Exception
        End Try
    End Sub

    Private Sub pbRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbRight.Click
        ' After a search, dicSearch.Count equals nuActual.Maximum, so this stops at the last hit.
        If Me.nuActual.Value < dicSearch.Count Then
            Me.nuActual.Value += 1
        End If
    End Sub

    Private Sub pbMax_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMax.Click
        ' After a search with no hits this sets 0, which matches the Minimum set in that case.
        Me.nuActual.Value = dicSearch.Count()
    End Sub

    Private Sub pbLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbLeft.Click
        If Me.nuActual.Value > Me.nuActual.Minimum Then
            Me.nuActual.Value -= 1
        End If
    End Sub

    Private Sub pbMin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMin.Click
        Me.nuActual.Value = Me.nuActual.Minimum
    End Sub

    Private Sub nuActual_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nuActual.ValueChanged
        ' Zero means no hit is selected, so nothing is loaded.
        If Me.nuActual.Value > 0 Then
            If dicSearch.ContainsKey(Me.nuActual.Value - 1) Then
                oReport.LoadData(dicSearch(Me.nuActual.Value - 1))
            End If
        End If
    End Sub

#Region " Search "

    Private Sub pbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSearch.Click
        Me.lbStatus.Text = oLanguage.CT("Suchvorgang ...")
        Me.tssStatusStrip.Refresh()
        Dim sCompare As String = ""
        ' If no operator button is checked, an empty comparison string goes to Search.
        If rbOperatorGreater.Checked Then
            sCompare = ">="
        ElseIf rbOperatorSmaler.Checked Then
            sCompare = "<="
        ElseIf rbOperatorNotEqual.Checked Then
            sCompare = "<>"
        End If
        ' The dates are swapped so that the range handed to Search runs from earlier to later.
        If dtpFrom.Value > dtpTo.Value Then
            Dim dtTemp As New Date

            dtTemp = dtpFrom.Value
            dtpFrom.Value = dtpTo.Value
            dtpTo.Value = dtTemp
        End If
        dicSearch = oReport.Search(dfSearch.Text, rbFulltext.Checked, rbAnd.Checked, Not mnuLongValueSearch.Checked, sCompare, coFieldname.Text, dtpFrom.Value, dtpTo.Value)
        ' Maximum is raised first so that the assignment of 1 below is within range.
        Me.nuActual.Maximum = dicSearch.Count
        Me.lbStatus.Text = oLanguage.CT("Gefundene Datensätze") & " : " & dicSearch.Count.ToString
        If dicSearch.Count > 0 Then
            ' Setting the spinner to 1 when it already is 1 raises no ValueChanged. For example,
            ' an earlier search left it at 1 and a new one finds five hits. In that case the first
            ' hit is loaded here; otherwise the change event loads it.
            Dim bLoad As Boolean = False
            If Me.nuActual.Value = 1 Then
                bLoad = True
            End If
            Me.nuActual.Minimum = 1
            Me.nuActual.Value = 1
            If bLoad Then
                If dicSearch.ContainsKey(Me.nuActual.Value - 1) Then
                    oReport.LoadData(dicSearch(Me.nuActual.Value - 1))
                End If
            End If
        Else
            ' With no hits the spinner drops to 0 and the report is cleared through NewData(True).
            Me.nuActual.Minimum = 0
            Me.nuActual.Value = 0
            oReport.NewData(True)
        End If
    End Sub

    ''' <summary>
    ''' Search raises this while it runs. Refresh repaints the strip at once instead of after the
    ''' click handler finishes.
    ''' </summary>
    Private Sub oReport_SerachPercent(ByVal sender As System.Object, ByVal e As cynedex.IntegerEventArgs) Handles oReport.SerachPercent
        Me.lbStatus.Text = e.nInteger.ToString & "% " & oLanguage.CT("Suchvorgang ...")
        Me.tssStatusStrip.Refresh()
    End Sub

    ''' <summary>
    ''' Together with the handler below, each picker bounds the other, so From can never pass To.
    ''' </summary>
    Private Sub dtpFrom_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpFrom.ValueChanged
        Me.dtpTo.MinDate = Me.dtpFrom.Value
    End Sub

    Private Sub dtpTo_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpTo.ValueChanged
        Me.dtpFrom.MaxDate = Me.dtpTo.Value
    End Sub

    ''' <summary>
    ''' F1 opens the manual. The resource name is Handbuch plus "_" plus the trimmed, lowercased
    ''' contents of Language.ini, so a file holding " DE " yields Handbuch_de. If that resource is
    ''' missing, plain Handbuch is used. If neither exists, the method returns False without calling
    ''' the base.
    ''' </summary>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                Dim sHandbuch As String = "Handbuch"
                If ExistFile("Language.ini") Then
                    Using oLanguageTemp As New ReadWrite("Language.ini")
                        sHandbuch &= "_" & oLanguageTemp.ReadFileToString.Trim.ToLower
                    End Using
                End If
                Dim oResourceManager As New System.Resources.ResourceManager(System.Reflection.Assembly.GetExecutingAssembly.FullName.Split(","c)(0) & ".Text", Me.GetType.Assembly)
                Dim sLink As String
                Dim oObjectHandbuch As Object = oResourceManager.GetObject(sHandbuch)
                If Not oObjectHandbuch Is Nothing Then
                    sLink = oObjectHandbuch.ToString
                Else
                    oObjectHandbuch = oResourceManager.GetObject("Handbuch")
                    If Not oObjectHandbuch Is Nothing Then
                        sLink = oObjectHandbuch.ToString
                    Else
                        Return False
                    End If
                End If
                ' The viewer opens modeless and jumps to the search-menu section of the manual.
                Dim frmText As New TextViewer(oLanguage.Style, sLink, oLanguage.CT("Handbuch"), True, True, True)
                frmText.SearchText(oLanguage.CT("Menü Suche (Optional)"))
                frmText.Show()
                Return True
            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select
    End Function

    Private Sub mnuTopMost_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTopMost.Click
        Me.TopMost = Me.mnuTopMost.Checked
    End Sub

    ''' <summary>
    ''' Because bClose is set, FormClosing skips the restore step and the report stays on the hit
    ''' being shown.
    ''' </summary>
    Private Sub mnuClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClose.Click
        bClose = True
        Me.Close()
    End Sub

    ''' <summary>
    ''' AutoClose is switched off while the pointer is over a checkable item, so clicking it toggles
    ''' the check without closing the dropdown. Leaving the item switches it back on.
    ''' </summary>
    Private Sub mnuTopMost_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTopMost.MouseEnter
        mnuOptions.DropDown.AutoClose = False
    End Sub

    Private Sub mnuTopMost_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTopMost.MouseLeave
        mnuOptions.DropDown.AutoClose = True
    End Sub

    Private Sub mnuLongValueSearch_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLongValueSearch.MouseEnter
        mnuOptions.DropDown.AutoClose = False
    End Sub

    Private Sub mnuLongValueSearch_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLongValueSearch.MouseLeave
        mnuOptions.DropDown.AutoClose = True
    End Sub

    ''' <summary>
    ''' The original record is restored through the combo index, or through the stored guid when
    ''' there is no combo. If the combo then shows blank text, a new record is started.
    ''' </summary>
    Private Sub ReportSearch_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If Not bClose Then
            If oReport.GetPrimayKeyListControl IsNot Nothing Then
                TryCast(oReport.GetPrimayKeyListControl, Controls1.ComboBox).SelectedIndex = nActualPrimaryKeyIndex
            Else
                oReport.LoadData(sGuidStore)
            End If
            If oReport.GetPrimayKeyListControl IsNot Nothing Then
                If CType(oReport.GetPrimayKeyListControl, Controls1.ComboBox).Text.Trim.Length = 0 Then
                    oReport.NewData(True)
                End If
            End If
        End If
    End Sub

#End Region

#Region " From To "

    ''' <summary>
    ''' These fields hold the report's date range as read in Load.
    ''' </summary>
    Dim dtMinDate As Date = Nothing
    Dim dtMaxDate As Date = Nothing

#End Region

End Class
