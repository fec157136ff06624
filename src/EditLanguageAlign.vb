''' <summary>
''' Shows a modal picker of nine alignment positions and returns the chosen one as a lowercase
''' string such as "topleft". The constructor stores the caller's value, the Load handler highlights
''' and focuses the matching box, and each position's click handler overwrites that value, marks a
''' choice as made and closes the form. ShowDialog then trims the result to its horizontal part when
''' the caller passed only "left", "center" or "right". It returns an empty string when the form
''' closed without OK or a position click.
''' </summary>
Public Class EditLanguageAlign
    ''' <summary>
    ''' Set to True only by OK or a position click; while False, ShowDialog returns an empty string.
    ''' </summary>
    Dim bData As Boolean = False
    Dim sResult As String = ""
    ''' <summary>
    ''' True when the caller passed a horizontal-only value, so the result must be cut back to that
    ''' form.
    ''' </summary>
    Dim bReduce As Boolean = False
    Public Sub New(ByVal sAlign As String, ByVal nStyle As Integer)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Using ol As New Language
            ol.Style = nStyle
            ol.FormChangeLanguage(Me, "")
        End Using
        ' Lowercasing lets "TopLeft" match the Load cases; "left", "center" and "right" match none
        ' of them, so no box is highlighted for those.
        sResult = sAlign.ToLower
        If sResult = "left" Or sResult = "center" Or sResult = "right" Then
            bReduce = True
        End If
    End Sub

    Private Sub EditLanguageAlign_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' A value outside the nine names falls through silently and nothing is highlighted or
        ' focused.
        Select Case sResult
            Case "topleft"
                pbTopLeft.BackColor = Color.LightBlue
                pbTopLeft.Focus()
            Case "topcenter"
                pbTopCenter.BackColor = Color.LightBlue
                pbTopCenter.Focus()
            Case "topright"
                pbTopRight.BackColor = Color.LightBlue
                pbTopRight.Focus()
            Case "middleleft"
                pbMiddleLeft.BackColor = Color.LightBlue
                pbMiddleLeft.Focus()
            Case "middlecenter"
                pbMiddleCenter.BackColor = Color.LightBlue
                pbMiddleCenter.Focus()
            Case "middleright"
                pbMiddleRight.BackColor = Color.LightBlue
                pbMiddleRight.Focus()
            Case "bottomleft"
                pbBottomLeft.BackColor = Color.LightBlue
                pbBottomLeft.Focus()
            Case "bottomcenter"
                pbBottomCenter.BackColor = Color.LightBlue
                pbBottomCenter.Focus()
            Case "bottomright"
                pbBottomRight.BackColor = Color.LightBlue
                pbBottomRight.Focus()
        End Select
    End Sub

    Public Function ShowDialog() As String
        ' Blocks until a handler or the user closes the form, so the code below sees the final
        ' selection.
        MyBase.ShowDialog()
        If bReduce Then
            ' Each position name contains exactly one of the three words; for example, a caller
            ' passing "Right" who clicks bottom-left gets "bottomleft" reduced to "left".
            If sResult.IndexOf("left") > -1 Then sResult = "left"
            If sResult.IndexOf("center") > -1 Then sResult = "center"
            If sResult.IndexOf("right") > -1 Then sResult = "right"
        End If
        ' Closing with the window's own close button leaves bData False, so the caller gets ""
        ' rather than its original value.
        If Not bData Then sResult = ""
        Return sResult
    End Function

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        ' OK keeps sResult unchanged, so confirming without clicking a position returns the
        ' lowercased, possibly reduced, original value.
        bData = True
        Me.Close()
    End Sub
    Private Sub pbTopLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTopLeft.Click
        sResult = "topleft"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbTopCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTopCenter.Click
        sResult = "topcenter"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbTopRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbTopRight.Click
        sResult = "topright"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbMiddleLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMiddleLeft.Click
        sResult = "middleleft"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbMiddleCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMiddleCenter.Click
        sResult = "middlecenter"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbMiddleRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbMiddleRight.Click
        sResult = "middleright"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbBottomLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbBottomLeft.Click
        sResult = "bottomleft"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbBottomCenter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbBottomCenter.Click
        sResult = "bottomcenter"
        bData = True
        Me.Close()
    End Sub
    Private Sub pbBottomRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbBottomRight.Click
        sResult = "bottomright"
        bData = True
        Me.Close()
    End Sub
End Class
