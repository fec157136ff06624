Option Explicit On

Imports Controls1

Public Class TextSelection
    Dim bNoSelection As Boolean = False
    <System.ComponentModel.DesignerSerializationVisibility( _
   System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property SelectedText() As String
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' InitializeComponent() fügen Sie Initialisierungen nach dem Aufruf hinzu.

    End Sub
    Public Sub New(ByVal sFile As String)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' InitializeComponent() fügen Sie Initialisierungen nach dem Aufruf hinzu.
        Dim rw As New ReadWrite(sFile)
        dfEditor.Text = rw.ReadFileToString()

    End Sub
    Public Sub New(ByRef sText As String, ByVal sComment As String, ByVal bNoSelection As Boolean)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' InitializeComponent() fügen Sie Initialisierungen nach dem Aufruf hinzu.
        ' Editor für einen Eintrag
        dfEditor.Text = sText
        dfEditor.ReadOnly = False
        dfEditor.WordWrap = True
        Me.bNoSelection = bNoSelection
        frSelection.Text = sComment
        frSelection.Location = New System.Drawing.Point(13, 13)
        With frSelection
            ' The selection frame takes over the room of the hidden info frame plus a 6 pixel gap,
            ' e.g. 320 + 92 + 6 = 418.
            .Height = .Height + (frInfo.Height + 6)
        End With
        frInfo.Visible = False
        Me.Text = "Eintrag bearbeiten"
        pbOk.Text = "Änderung &übernehmen"
    End Sub

    Private Sub pbOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbOk.Click
        ' Edit mode returns the whole text; selection mode returns only the highlighted part.
        If bNoSelection Then
            SelectedText = dfEditor.Text
        Else
            ' With nothing highlighted, this returns an empty string.
            SelectedText = dfEditor.SelectedText
        End If
        ' Only this path sets OK and SelectedText; cancelling leaves SelectedText unset.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub pbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbClose.Click
        Me.Close()
    End Sub
End Class
