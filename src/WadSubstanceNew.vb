''' <summary>
''' Dialog for entering a new substance name with an optional INCI name: on save it either reports
''' an existing substance or inserts a new row into tblSubstance, then always closes. After closing,
''' the caller reads SelectedSubstance and SelectedSubstanceId. These hold the existing match, the
''' newly inserted id and name, or empty text when the insert reports a problem. The options
''' dictionary passed to the constructor sets the display style, HFG insert logging, and whether the
''' Home, End and Enter keys act as save, exit and tab.
''' </summary>
Public Class WadSubstanceNew
    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Dictionary(Of String, Object))
        InitializeComponent()

        ' Stil setzen
        ' Options
        If Not IsNothing(oOptions) Then
            ' The style has to be set before FormChangeLanguage below, which fills the controls
            ' with text. When no options are given, the field keeps its empty dictionary, so the
            ' option lookups in ProcessCmdKey fail and fall back to normal key handling.
            If oOptions.ContainsKey("Style") Then
                Me.oLanguage.Style = CType(oOptions("Style"), Language.ControlStyle)
            End If
            Me.oOptions = oOptions
        End If
        ' /Options

        ' Sprachdatei einlesen, Steuerelemente mit Text belegen
        Me.oLanguage.FormChangeLanguage(Me, "")
        Me.tConnection = tConnection
        Me.oLogging = New WadLogging(tConnection)
    End Sub

    Private oLanguage As New Language

    Private tConnection As DB_Connection
    Private oOptions As New Dictionary(Of String, Object)
    ''' <summary>
    ''' Read by the caller after the dialog closes. It stays empty when nothing was chosen or saved.
    ''' </summary>
    Public ReadOnly Property SelectedSubstance() As String
        Get
            Return Me.sSelectedSubstance
        End Get
    End Property
    Private sSelectedSubstance As String = ""
    Public ReadOnly Property SelectedSubstanceId() As String
        Get
            Return Me.sSelectedSubstanceId
        End Get
    End Property
    Private sSelectedSubstanceId As String = ""

    Private oLogging As WadLogging

    ''' <summary>
    ''' Click Event - Save
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        SaveData()
    End Sub

    ''' <summary>
    ''' Click Event - Cancel
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.sSelectedSubstance = ""
        Me.sSelectedSubstance = ""
        Me.Close()
    End Sub

    ' Executes the insert Statements
    Private Function SaveSubstance() As Boolean
        ' The id and name are stored before the insert runs; SaveData clears them when this
        ' returns False.
        Dim sNewID As String = GetNextSubstanceNumber()
        Me.sSelectedSubstanceId = sNewID
        Me.sSelectedSubstance = Me.dfSearch.Text.Trim()
        ' An id of 900000 or more is always produced, so in practice this guard only matters if
        ' the number query returns nothing usable.
        If Not String.IsNullOrWhiteSpace(sNewID) Then
            Using _Database As New Database(Me.tConnection, "tblSubstance")
                _Database.AddValue("substanceid", sNewID, False, False)
                _Database.AddValue("substancename", Me.dfSearch.Text.Trim().Replace("'", "''"), True, False)
                ' A blank INCI field is stored as the literal NULL with the last flag set, instead
                ' of as quoted empty text.
                If String.IsNullOrWhiteSpace(Me.dfInci.Text) Then
                    _Database.AddValue("substancename_inci", "NULL", False, True)
                Else
                    _Database.AddValue("substancename_inci", Me.dfInci.Text.Replace("'", "''"), True, False)
                End If
                _Database.AddValue("kltx_vork_id", "0", False, False)
                ' With the HFG option on, Insert is called a second time with its third argument
                ' True before the real insert, and its result is written to the log with "-".
                If Me.oOptions.ContainsKey("HFG") AndAlso CBool(Me.oOptions("HFG")) Then
                    oLogging.WriteLog(_Database.Insert( _
                        "substanceid, substancename, substancename_inci, kltx_vork_id", _
                        _Database.GetValueString(), True), _
                        "-")
                End If

                ' Insert returns empty text on success, so an empty result is what makes this
                ' method report True.
                If String.IsNullOrWhiteSpace( _
                    _Database.Insert( _
                        "substanceid, substancename, substancename_inci, kltx_vork_id", _
                        _Database.GetValueString(), False) _
                    ) _
                Then
                    Return True
                End If
            End Using
        End If

        Return False
    End Function

    ''' <summary>
    ''' An empty or whitespace name counts as already existing, which makes SaveData show the
    ''' message and insert nothing.
    ''' </summary>
    Private Function ExistSubstance(ByVal sSubstance As String) As Boolean
        sSubstance = sSubstance.Trim()
        If String.IsNullOrWhiteSpace(sSubstance) Then
            Return True
        Else
            Dim sResults As String() = Nothing
            Dim sSQL As String = "SELECT substancename, substanceid " & _
                                 "FROM tblSubstance " & _
                                 "WHERE substancename = '" & sSubstance.Replace("'", "''") & "' "
            Using _Database As New Database(Me.tConnection, "tblSubstance")
                _Database.SqlDataSet(sSQL)
                ' The name is compared again without regard to case. When it matches, the existing
                ' row's id and name become the dialog's result, so the caller receives the
                ' existing substance instead of a new one.
                _Database.GetDataRow(sResults, 0)
                If sResults(0).ToLower() = sSubstance.ToLower() Then
                    Me.sSelectedSubstanceId = sResults(1)
                    Me.sSelectedSubstance = sResults(0)
                    Return True
                End If
            End Using
        End If

        Return False
    End Function

    ''' <summary>
    ''' The next id is the largest stored id plus one, raised to at least 900000. For example, a
    ''' maximum of 900041 gives "900042", a maximum of 12 gives 13 which is raised to "900000", and
    ''' no row or an empty value gives "900000".
    ''' </summary>
    Private Function GetNextSubstanceNumber() As String
        Dim sRet As String() = Nothing
        Using _Database As New Database(Me.tConnection, "tblSubstance")
            _Database.SqlDataSet("SELECT MAX(substanceid) + 1 FROM tblSubstance")
            _Database.GetDataRow(sRet, 0)
            If sRet Is Nothing OrElse sRet(0).Length = 0 Then
                sRet = New String() {"900000"}
            End If
            ' If the value cannot be converted to an integer, the exception is swallowed and the
            ' query's text is returned unchanged.
            Try
                If Convert.ToInt32(sRet(0)) < 900000 Then
                    sRet(0) = "900000"
                End If
            Catch
            End Try
        End Using
        Return sRet(0)
    End Function

    ''' <summary>
    ''' Save Substance
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub SaveData()
        ' The form closes on every path, including after the already-exists message, so the user
        ' cannot correct the name in place.
        If ExistSubstance(Me.dfSearch.Text) Then
            MessageBox.Show( _
                oLanguage.CT("Eingegebene Substanz existiert bereits!"), _
                oLanguage.CT("Neue Substanz"), _
                MessageBoxButtons.OK, _
                MessageBoxIcon.Information _
                )
        Else
            ' A failed insert clears the id and name that SaveSubstance stored beforehand, so the
            ' caller sees empty results.
            If Not SaveSubstance() Then
                Me.sSelectedSubstanceId = ""
                Me.sSelectedSubstance = ""
            End If
        End If
        Me.Close()
    End Sub

    ''' <summary>
    ''' Controls shortcuts (special keys)
    ''' </summary>
    ''' <param name="msg"></param>
    ''' <param name="keyData"></param>
    ''' <returns></returns>
    ''' <remarks>
    ''' -   F12        - Save as image
    ''' -   Pos1       - Save
    ''' -   Ende       - Exit
    ''' -   Enter      - Next Element
    ''' </remarks>
    Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean

        ' Returning True marks the key as handled, and the base class then does not process it.
        ' The Home, End and Enter branches fall through to the final Return True after acting, so
        ' the key is consumed even when the End prompt is answered No.
        Select Case keyData
            Case Keys.F12
                Using dlgSave As New SaveFileDialog()
                    dlgSave.Title = Me.Text & " " & oLanguage.CT("als Bild speichern")
                    dlgSave.Filter = "PNG (*.png)|*.png"
                    ' The file name is the form title with invalid characters removed, an
                    ' underscore, and today's date in ISO form without dashes, plus ".png".
                    dlgSave.FileName = Files.FilenameRemoveWrongChar(Me.Text, "") & "_" & Date2ISODate(Date.Now()).Replace("-", "") & ".png"
                    If Not String.IsNullOrWhiteSpace(Me.tConnection.sErrorLogPath) Then
                        dlgSave.InitialDirectory = Me.tConnection.sErrorLogPath
                    Else
                        dlgSave.InitialDirectory = GetBaseDirectory()
                    End If
                    ' The form is drawn into the bitmap at its full outer size before the save
                    ' dialog is shown.
                    Using oBmp As Bitmap = New Bitmap(Me.Width, Me.Height)
                        Dim oRectangle As Rectangle = New Rectangle(New Point(0, 0), New Drawing.Size(Me.Width, Me.Height))
                        Me.DrawToBitmap(oBmp, oRectangle)

                        If dlgSave.ShowDialog() = Windows.Forms.DialogResult.OK Then
                            oBmp.Save(dlgSave.FileName, System.Drawing.Imaging.ImageFormat.Png)
                        End If
                    End Using
                End Using
                Return True
            Case Keys.Home
                ' A missing "Home" key or a value that cannot convert to Boolean ends in the
                ' Catch, which passes the key to the base class. The same pattern applies to
                ' "Ende" and "TabReturn".
                Try
                    If Not CBool(oOptions("Home")) Then
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    Else
                        SaveData()
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.End
                Try
                    If Not CBool(oOptions("Ende")) Then
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    Else
                        ' No is the default button, so pressing Enter on this prompt keeps the
                        ' dialog open.
                        If MessageBox.Show( _
                            oLanguage.CT("Abbrechen ohne Daten speichern?"), _
                            "", _
                            MessageBoxButtons.YesNo, _
                            MessageBoxIcon.Question, _
                            MessageBoxDefaultButton.Button2) = Windows.Forms.DialogResult.Yes _
                        Then
                            Me.Close()
                        End If
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try
            Case Keys.Enter
                Try
                    If Not CBool(oOptions("TabReturn")) Then
                        Return MyBase.ProcessCmdKey(msg, keyData)
                    Else
                        ' Enter ->> TAB
                        SendKeys.Send("{TAB}")
                    End If
                Catch
                    Return MyBase.ProcessCmdKey(msg, keyData)
                End Try

            Case Else
                Return MyBase.ProcessCmdKey(msg, keyData)
        End Select

        Return True
    End Function

    ''' <summary>
    ''' Releases the Language instance created in the field initializer when the form is disposed.
    ''' </summary>
    Private Sub WadSubstanceNew_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        If Not oLanguage Is Nothing Then oLanguage.Dispose()
    End Sub
End Class
