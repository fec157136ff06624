''' <summary>
''' Lets the user set a control's position (x, y) or size (width, height) in the language editor.
''' </summary>
Public Class EditLanguagePos
    ''' <summary>Set only by Ok; any other way of closing gives an empty size (height 0 = cancel).</summary>
    Private bData As Boolean = False
    Private oResult As Size

    ''' <summary>
    ''' bY True edits a size (width, height), False a position (x, y); oSize holds the values to
    ''' start with.
    ''' </summary>
    Public Sub New(ByVal bY As Boolean, ByVal oSize As Size, ByVal nStyle As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        Using oLanguage As New Language
            oLanguage.Style = nStyle
            oLanguage.FormChangeLanguage(Me, "")
            If bY Then
                Me.Text = oLanguage.CT("Größe")
                Me.lbX.Text = oLanguage.CT("Breite")
                Me.lbY.Text = oLanguage.CT("Höhe")
                Me.nudX.Minimum = 1
                Me.nudY.Minimum = 1
            Else
                Me.Text = oLanguage.CT("Position")
                Me.lbX.Text = oLanguage.CT("X")
                Me.lbY.Text = oLanguage.CT("Y")
            End If
        End Using
        Me.nudX.Value = Math.Min(Math.Max(oSize.Width, Me.nudX.Minimum), Me.nudX.Maximum)
        Me.nudY.Value = Math.Min(Math.Max(oSize.Height, Me.nudY.Minimum), Me.nudY.Maximum)
    End Sub

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        Me.oResult = New Size(Convert.ToInt32(Me.nudX.Value), Convert.ToInt32(Me.nudY.Value))
        Me.bData = True
        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Shadows Form.ShowDialog and returns the chosen values; Height 0 when cancelled.
    ''' </summary>
    Public Shadows Function ShowDialog() As Size
        MyBase.ShowDialog()
        If Not Me.bData Then Return New Size(0, 0)
        Return Me.oResult
    End Function
End Class
