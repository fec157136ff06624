''' <summary>
''' Substances of the case tested more than once: the list WadCase.GetBlockSubstance builds
''' (block number, position, substance, concentration, vehicle, manufacturer, blockid,
''' substanceid), shown read-only.
''' </summary>
Public Class WadDoubleTesting

    Private oLanguage As New Language
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Starts as an empty dictionary, so the ContainsKey check in the constructor also works when
    ''' the caller passes Nothing.
    ''' </summary>
    Private oOptions As New Dictionary(Of String, Object)
    Private oAlternatingRowsColor As Color
    Private sCase As String

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object), ByVal dsData As DataSet, ByVal sCase As String)

        MyBase.New()

        InitializeComponent()

        ' A given options dictionary replaces the default, and its Style is set on oLanguage
        ' before FormChangeLanguage translates the form.
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = CInt(oOptions.Item("Style"))
            End If
            Me.oOptions = oOptions
        End If

        oLanguage.FormChangeLanguage(Me, "")

        If Me.oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds a packed ARGB Int32; without it the fixed RGB 254,254,216 is used.
            oAlternatingRowsColor = Color.FromArgb(CType(Me.oOptions.Item("AlternatingRowsColor"), System.Int32))
        Else
            oAlternatingRowsColor = Color.FromArgb(254, 254, 216)
        End If

        Me.tConnection = tConnection
        Me.sCase = sCase
        Me.Text = Me.Text & " " & sCase

        ' Only the first table is bound; with no tables the grid stays empty and the column setup
        ' in Load fails inside its Try.
        If dsData IsNot Nothing AndAlso dsData.Tables.Count > 0 Then
            tblData.DataSource = dsData.Tables(0)
        End If

    End Sub

    Private Sub WadDoubleTesting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Columns are addressed by index 0 to 8, so the bound table must have at least nine
        ' columns; any failure skips the remaining column settings silently.
        Try
            tblData.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
            tblData.Columns(0).HeaderText = oLanguage.CT("Block-Nr")
            tblData.Columns(1).HeaderText = oLanguage.CT("Position")
            tblData.Columns(2).HeaderText = oLanguage.CT("Substanz")
            tblData.Columns(2).AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
            tblData.Columns(3).Visible = False
            tblData.Columns(4).HeaderText = oLanguage.CT("Konzentration")
            tblData.Columns(5).HeaderText = oLanguage.CT("Vehikel")
            tblData.Columns(6).HeaderText = oLanguage.CT("Hersteller")
            tblData.Columns(7).Visible = False
            tblData.Columns(8).Visible = False
        Catch
        End Try

        ' Clears the selection so no row starts highlighted.
        tblData.ClearSelection()

    End Sub

    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        ' F1 points hpHelp at this form's help topic and reports the key as handled.
        If keyData = Keys.F1 Then
            Me.hpHelp.SetHelpKeyword(Me, GetHelpIndex("WadDoubleTesting"))
            Me.hpHelp.HelpNamespace = GetHelpFile()
            Me.hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Return True
        End If
        Return MyBase.ProcessCmdKey(msg, keyData)
    End Function

    ''' <summary>
    ''' An attached handler, even empty, keeps the DataGridView from showing its default error
    ''' dialog.
    ''' </summary>
    Private Sub tblData_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblData.DataError

    End Sub

    Private Sub WadDoubleTesting_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
        ' The null-conditional call skips Dispose when oLanguage is Nothing.
        oLanguage?.Dispose()
    End Sub

End Class
