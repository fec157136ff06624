''' <summary>
''' Form that lets the user pick one entry from a tree, which WadNorvivexTreeViews fills from the
''' connection, the options, nType and the current selection. The constructor first applies style
''' and language, then sets the title by nType, then fills the tree. Saving or double-clicking
''' stores the Name of the first selected node in Result and closes the form. Cancel closes without
''' setting Result.
''' </summary>
Public Class WadTreeSelection
    Dim oLanguage As New Language
    Dim tConnection As DB_Connection
    Dim oOptions As New Generic.Dictionary(Of String, Object)
    Dim sActualSelect As String

    ' nType of New; the test bench opens the form with the designer's tree (the locations).
    Public Enum SelectionMode
        CaseFilter = 0
    End Enum

    Public Sub New(ByVal tConnection As DB_Connection, ByVal oOptions As Generic.Dictionary(Of String, Object), ByVal nType As Integer, ByVal sActualSelect As String)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        If Not (oOptions Is Nothing) Then
            If oOptions.ContainsKey("Style") Then oLanguage.Style = oOptions("Style")
            'Konvertierungen auf gewählte Sprache	
            oLanguage.FormChangeLanguage(Me, "")
        End If
        Me.tConnection = tConnection
        Me.oOptions = oOptions
        Me.sActualSelect = sActualSelect

        ' Only types 1 and 2 change the title; any other value keeps the designer's caption.
        Select Case nType
            Case 1
                Me.Text = oLanguage.CT("Auswahl Relevanz")
            Case 2
                Me.Text = oLanguage.CT("Auswahl Relevanzbeschreibung")
        End Select


        ' This must stay after the field assignments, because PopulateTree reads all three fields.
        PopulateTree(nType)

    End Sub


    'Variablen

    <Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Result As String

    Private Sub pbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbSave.Click
        ' With nothing selected the click is ignored and the form stays open.
        If tvSelection.SelectedNodes.Count = 0 Then Exit Sub
        Result = tvSelection.SelectedNodes(0).Name

        Me.Close()
    End Sub

    Private Sub tvSelection_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tvSelection.DoubleClick
        If tvSelection.SelectedNodes.Count = 0 Then Exit Sub
        Result = tvSelection.SelectedNodes(0).Name

        Me.Close()
    End Sub

    Private Sub pbCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pbCancel.Click

        Me.Close()

    End Sub


    Private Function PopulateTree(ByVal nType As Integer) As Boolean

        ' nType and sActualSelect are passed through unchanged, so the helper decides which tree
        ' to build and what is preselected.
        Dim oTreeViews As New WadNorvivexTreeViews(tConnection, oOptions, nType, sActualSelect)

        oTreeViews.Tree = tvSelection
        oTreeViews.Refresh()
        ' The field is then set to whatever tree the helper holds after Refresh.
        tvSelection = oTreeViews.Tree

        tvSelection.Refresh()

        ' Always returns True; there is no failure path.
        Return True

    End Function

   
    Private Sub mnuExpandAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpandAll.Click
        ' BeginUpdate/EndUpdate suppress repainting while many nodes expand at once.
        tvSelection.BeginUpdate()
        tvSelection.ExpandAll()
        tvSelection.EndUpdate()
    End Sub
    Private Sub mnuExpand_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExpand.Click
        tvSelection.BeginUpdate()
        If tvSelection.SelectedNode IsNot Nothing Then tvSelection.SelectedNode.Expand()
        tvSelection.EndUpdate()
    End Sub
    Private Sub mnuCollapse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuCollapse.Click
        tvSelection.BeginUpdate()
        If tvSelection.SelectedNode IsNot Nothing Then tvSelection.SelectedNode.Collapse()
        tvSelection.EndUpdate()
    End Sub

    Private Sub WadTreeSelection_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' The Language instance created with the form is released here.
        If Not oLanguage Is Nothing Then
            oLanguage.Dispose()
        End If
    End Sub
End Class
