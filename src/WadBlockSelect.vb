' Shows a dialog that lists the block numbers in one of two ranges which are not used by any
' tblBlock row whose block_to is null, and returns the chosen number through SelectedBlock. The
' constructor stores the connection, the option dictionary and the range flag, then translates the
' form. Load reads the colour and language options and calls PopulateBlock, which queries the used
' numbers and fills the grid with the gaps between them. Save, double-click and the optional Home
' key copy the first selected cell into SelectedBlock before closing. Cancel and the optional End
' key close with it empty, so callers read SelectedBlock after the dialog has closed.
#Region "Imports"
Option Strict On
Option Explicit On
Option Infer Off

#End Region

Public Class WadBlockSelect
#Region "Data"
    Private oLanguage As New Language
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Replaced only when the constructor gets a non-null dictionary, so Load and ProcessCmdKey can
    ''' look up keys without checking for null.
    ''' </summary>
    Private oOptions As New Generic.Dictionary(Of String, Object)
    Private sLanguageId As String = ""
    Private oAlternatingRowsColor As Drawing.Color
    ''' <summary>
    ''' True lists the numbers 1 to 399; False lists 400 to 899.
    ''' </summary>
    Private bDkg As Boolean = True

#End Region

#Region "Properties"
    <ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedBlock() As String

#End Region

#Region "Constructors"
    Public Sub New(ByVal tConnection As cynedex.DB_Connection, ByVal oOptions As Generic.Dictionary(Of String, Object), ByVal bDkg As Boolean)

        Me.InitializeComponent()
        If oOptions IsNot Nothing Then
            If oOptions.ContainsKey("Style") Then
                ' Style is set before FormChangeLanguage below, so the translation pass already
                ' has it.
                oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
            End If
            Me.oOptions = oOptions
        End If
        Me.oLanguage.FormChangeLanguage(Me, "")
        Me.tConnection = tConnection
        Me.bDkg = bDkg
    End Sub

#End Region

#Region "Events"
    Private Sub WadBlockSelect_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load


        If oOptions.ContainsKey("AlternatingRowsColor") Then
            ' The option holds the colour as a packed ARGB integer.
            Me.oAlternatingRowsColor = System.Drawing.Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
        Else

            Me.oAlternatingRowsColor = Drawing.Color.FromArgb(254, 254, 216)
        End If
        If oOptions.ContainsKey("language") Then
            sLanguageId = oOptions("language").ToString
        Else
            sLanguageId = "2001"
        End If
        Me.SelectedBlock = ""
        PopulateBlock()
    End Sub

    Private Sub pbSave_Click(sender As System.Object, e As System.EventArgs) Handles pbSave.Click
        If tblBlock.SelectedCells.Count > 0 Then
            Me.SelectedBlock = tblBlock.SelectedCells(0).Value.ToString
        End If
        Me.Close()
    End Sub
    Private Sub pbCancel_Click(sender As System.Object, e As System.EventArgs) Handles pbCancel.Click
        Me.SelectedBlock = ""
        Me.Close()
    End Sub

    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
        Select Case keyData
            Case Keys.F1
                hpHelp.SetHelpKeyword(Me, WadFunctions.GetHelpIndex("HELP_WadBlockSelect"))
                hpHelp.HelpNamespace = WadFunctions.GetHelpFile()
                hpHelp.SetHelpNavigator(Me, HelpNavigator.TopicId)
            Case Keys.Home
                Try
                    ' A missing Home key, a value that does not convert or an empty selection
                    ' throws here, and the Catch falls back to default key handling.
                    If CBool(oOptions("Home")) Then
                        Me.SelectedBlock = tblBlock.SelectedCells(0).Value.ToString
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    ' Ende makes End a cancel shortcut and falls back the same way as Home.
                    If CBool(oOptions("Ende")) Then
                        Me.SelectedBlock = ""
                        Me.Close()
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter
                Try
                    If CBool(oOptions("TabReturn")) Then
                        ' With TabReturn set, Enter is turned into Tab, so focus moves to the next
                        ' control.
                        System.Windows.Forms.SendKeys.Send("{TAB}")
                    Else
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        ' Reached only by F1 or by a shortcut that acted; True tells Windows Forms that the key
        ' was handled.
        Return True
    End Function

#End Region

#Region "Methods"
    ''' <summary>
    ''' Lists the free numbers by walking the used numbers in ascending order. For example, in the
    ''' lower range with used numbers 1, 2 and 5, it adds rows 3 and 4, then 6 to 399.
    ''' </summary>
    Private Sub PopulateBlock()
        Dim i As Integer = 0
        ' iMax is the next candidate number to list.
        Dim iMax As Integer = 400
        If bDkg Then
            iMax = 1
        End If
        Dim iBlocknr As Integer = 0
        Dim saRow() As String = Nothing
        Dim iLangId As Integer = 0
        Integer.TryParse(Me.sLanguageId, iLangId)
        ' The LEFT JOIN keeps every tblBlock row whatever the language, and only blocknr is read.
        ' The language id goes in as a parsed integer, which is 0 if sLanguageId is not numeric.
        Dim sSql As String = "SELECT blocknr from tblBlock LEFT JOIN tblTestartCat ON " & _
            "(tblBlock.testartid = tblTestartCat.testartid AND LangID = " & iLangId.ToString & ") WHERE block_to IS NULL AND blocknr "
        If bDkg Then
            sSql &= " < 400 ORDER BY blocknr "
        Else
            sSql &= " > 399 ORDER BY blocknr "
        End If
        Dim iEnd As Integer

        Using dbBlock As New cynedex.Database(tConnection, "tblBlock")
            dbBlock.SqlDataSet(sSql)
            Using tCol As New DataGridViewTextBoxColumn
                tCol.Name = "blocknr"
                tCol.HeaderText = "Block-Nr."
                tblBlock.Columns.Add(tCol)
            End Using
            For iPos As Integer = 0 To dbBlock.DataRowCount - 1
                dbBlock.GetDataRow(saRow, iPos)
                iBlocknr = System.Convert.ToInt32(saRow(0))
                ' Adds each number from iMax up to one below this used number. Because the rows
                ' come sorted, a repeated number adds nothing.
                While iMax < iBlocknr
                    Using tRow As New DataGridViewRow
                        tRow.CreateCells(Me.tblBlock, iMax.ToString)
                        Me.tblBlock.Rows.Add(tRow)
                    End Using
                    iMax += 1
                    i += 1
                End While
                ' Skips past the used number so that it is never listed.
                iMax = iBlocknr + 1
            Next
        End Using

        If iBlocknr > iMax Then
            iMax = iBlocknr
        End If
        If bDkg Then
            iEnd = 400
        Else
            iEnd = 900
        End If

        ' Lists whatever is left after the last used number, up to 399 or 899; with no used
        ' numbers, this lists the whole range.
        While iMax < iEnd
            Using tRow As New DataGridViewRow
                tRow.CreateCells(Me.tblBlock, iMax.ToString)
                Me.tblBlock.Rows.Add(tRow)
            End Using
            iMax += 1
            i += 1
        End While

        Me.tblBlock.AlternatingRowsDefaultCellStyle.BackColor = oAlternatingRowsColor
    End Sub

    Private Sub tblBlock_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles tblBlock.CellDoubleClick
        ' Leaves SelectedBlock empty when nothing is selected, the same as Save.
        If tblBlock.SelectedCells.Count > 0 Then
            Me.SelectedBlock = tblBlock.SelectedCells(0).Value.ToString
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Handling the event with an empty body stops the grid from showing its default error dialog.
    ''' </summary>
    Private Sub tblBlock_DataError(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles tblBlock.DataError

    End Sub
    Private Sub tblBlock_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.GotFocus
        Me.tblBlock.ShowCellToolTips = True
    End Sub
    Private Sub tblBlock_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles tblBlock.LostFocus
        Me.tblBlock.ShowCellToolTips = False
    End Sub

    Private Sub WadBlockSelect_Disposed(sender As Object, e As EventArgs) Handles Me.Disposed
        ' Releases the Language helper that was created with the form.
        If oLanguage IsNot Nothing Then
            oLanguage.Dispose()
        End If
    End Sub
#End Region

End Class
