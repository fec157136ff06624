Public Class WadNorvivexTreeViews
    Private tConnection As DB_Connection
    ''' <summary>
    ''' Used when no options are given or they hold no "language" entry.
    ''' </summary>
    Private sLanguageId As String = "2001"
    Private nType As Integer = 0
    Private sActualSelect As String
    Private oAlternatingRowsColor As Drawing.Color

    Public Property Index2Text As Dictionary(Of String, String)
    Public Property Text2Index As Dictionary(Of String, String)
    <CLSCompliant(False)>
    Public Property Tree As Controls1.TreeView
    Public Property ComboBox As String()

    Public Sub New(tConnection As DB_Connection, oOptions As Dictionary(Of String, Object), nType As Integer, sActualSelect As String)
        Me.tConnection = tConnection
        Me.sActualSelect = sActualSelect

        If Not oOptions Is Nothing Then
            If oOptions.ContainsKey("language") Then
                Me.sLanguageId = oOptions("language").ToString
            Else
                Me.sLanguageId = "2001"
            End If

            If oOptions.ContainsKey("AlternatingRowsColor") Then
                ' The option is read as a packed ARGB integer. When it is missing, a fixed pale
                ' yellow is used.
                Me.oAlternatingRowsColor =
                    Drawing.Color.FromArgb(CInt(oOptions("AlternatingRowsColor")))
            Else
                Me.oAlternatingRowsColor =
                    Drawing.Color.FromArgb(254, 254, 216)
            End If
        Else
            Me.sLanguageId = "2001"
            Me.oAlternatingRowsColor = Drawing.Color.FromArgb(254, 254, 216)
        End If
        Me.nType = nType
    End Sub

    ''' <summary>
    ''' Tree must be assigned before calling this, because the node walk after the Select reads Tree
    ''' outside any Try. The success flag from PopulateTree is discarded.
    ''' </summary>
    Public Sub Refresh()
        PopulateTree()
    End Sub

    Private Function PopulateTree() As Boolean
        Dim sSql As String
        Dim sMsg As String = ""
        Dim oTable As New Database(tConnection, "tblSelectionCat")
        Dim sRow As String()
        Dim bRetVal As Boolean
        Using oTable

            Select Case nType

                Case ValueProvider.TypeNorvivexTree.ID
                    Dim oParent As New TreeNode
                    Dim oChild As TreeNode
                    sSql =
                        "SELECT catvalue, cattext, catgroupid, catlevel" &
                        " FROM tblSelectionCat" &
                        " WHERE catid = 16" &
                        " AND LangID = " & SqlLanguageId(sLanguageId) &
                        " ORDER BY catgroupid, catlevel "
                    sMsg &= oTable.SqlDataSet(sSql)

                    Try
                        'clear the tree before adding items to it
                        Tree.Nodes.Clear()

                        For nCount As Integer = 0 To oTable.DataRowCount - 1
                            oTable.GetDataRow(sRow, nCount)
                            ' Levels 0 and 999 open a new parent. Every other row becomes a child
                            ' of the most recent parent. A parent only reaches the tree when the
                            ' next one starts, or after the loop.
                            If sRow(3) = "0" Or sRow(3) = "999" Then
                                'add new parent node
                                If Not String.IsNullOrWhiteSpace(oParent.Text) Then
                                    Tree.Nodes.Add(oParent)
                                End If
                                oParent = New TreeNode(sRow(1))
                                oParent.Name = sRow(0)
                            Else
                                oChild = New TreeNode(sRow(1))
                                oChild.Name = sRow(0)
                                oParent.Nodes.Add(oChild)
                            End If

                        Next nCount

                        'this puts the last node read into the tree
                        If Not String.IsNullOrWhiteSpace(oParent.Text) Then
                            Tree.Nodes.Add(oParent)
                        End If
                    Catch
                    End Try

                Case ValueProvider.TypeNorvivexTree.Contexts
                    Dim oParent As New TreeNode
                    Dim oChild As New TreeNode
                    Dim sActual As String = ""

                    'populate the treeview control
                    'for cb_esscacontext
                    '1- connects to database tblRelevanceCat and read the data
                    oTable.ClearDataSet()
                    ' The same Database object is reused for the relevance table after its data
                    ' set is cleared.
                    oTable.DataTableName = "tblRelevanceCat"
                    sSql =
                        "SELECT relevanceid, relevance_def" &
                        " FROM tblRelevanceCat" &
                        " WHERE LangId = " & SqlLanguageId(sLanguageId) &
                        " ORDER BY relevanceid "
                    sMsg &= oTable.SqlDataSet(sSql)

                    Try
                        'clear the tree before adding items to it
                        Tree.Nodes.Clear()
                        For nCount As Integer = 0 To oTable.DataRowCount - 1
                            oTable.GetDataRow(sRow, nCount)
                            ' Negative ids become standalone top-level nodes at once and do not
                            ' close the parent being built. That parent is only added when the
                            ' next 0000 row or the end of the list is reached.
                            If Convert.ToInt32(sRow(0)) < 0 Then
                                Dim oNewPar As New TreeNode(sRow(1))
                                oNewPar.Name = sRow(0)
                                Tree.Nodes.Add(oNewPar)
                                sActual = "-1"
                            Else
                                Select Case True
                                    ' Ids of at least five characters are expected: for 10000 the
                                    ' four characters from index 1 are 0000, so it starts a
                                    ' parent. A shorter or non-numeric id throws, and the empty
                                    ' Catch ends filling with only the nodes added so far.
                                    Case sRow(0).Substring(1, 4) = "0000"
                                        'test if the parent node has contents
                                        If Not String.IsNullOrWhiteSpace(oParent.Text) Then
                                            'add the previous child node to its parent node
                                            'and that parent node to the tree
                                            'before beginning with another parent node
                                            If Not String.IsNullOrWhiteSpace(oChild.Text) Then
                                                oParent.Nodes.Add(oChild)
                                            End If
                                            ' Resets the child once it is attached, so it is not
                                            ' attached a second time to the next parent.
                                            oChild = New TreeNode
                                            Tree.Nodes.Add(oParent)
                                        End If
                                        oParent = New TreeNode(sRow(1))
                                        oParent.Name = sRow(0)
                                        sActual = "-1"
                                    ' The character at index 2 decides the child: 10100 starts a
                                    ' child, 10101 (same 1) becomes its grandchild, and 10200
                                    ' starts the next child. sActual = "-1" makes the first row
                                    ' after a parent always start a child.
                                    Case sActual <> sRow(0).Substring(2, 1) Or sActual = "-1"
                                        'if the child node changed, add the completed child
                                        'node to its parent node
                                        'start a new child node
                                        sActual = sRow(0).Substring(2, 1)
                                        If Not String.IsNullOrWhiteSpace(oChild.Text) Then
                                            oParent.Nodes.Add(oChild)
                                        End If
                                        oChild = New TreeNode(sRow(1))
                                        oChild.Name = sRow(0)
                                    Case Else
                                        Dim oGrand As New TreeNode(sRow(1))
                                        oGrand.Name = sRow(0)
                                        oChild.Nodes.Add(oGrand)
                                End Select
                            End If
                        Next nCount

                        'the following code will add the last nodes to the tree
                        If Not String.IsNullOrWhiteSpace(oParent.Text) Then
                            'add the last child node to its parent node
                            If Not String.IsNullOrWhiteSpace(oChild.Text) Then
                                oParent.Nodes.Add(oChild)
                            End If

                            'then, add this last parent node (and all its children) to the tree
                            Tree.Nodes.Add(oParent)
                        End If
                    Catch
                    End Try

                ' Same building rules as Contexts, but the rows are always read with LangId 999,
                ' whatever language was given.
                Case ValueProvider.TypeNorvivexTree.UserContexts
                    Dim oParent As New TreeNode
                    Dim oChild As New TreeNode
                    Dim sActual As String = ""

                    'populate the treeview control
                    'for cb_esscacontext
                    '1- connects to database tblRelevanceCat and read the data
                    oTable.ClearDataSet()
                    oTable.DataTableName = "tblRelevanceCat"
                    sSql =
                        "SELECT relevanceid, relevance_def" &
                        " FROM tblRelevanceCat" &
                        " WHERE LangId = 999" &
                        " ORDER BY relevanceid "
                    sMsg &= oTable.SqlDataSet(sSql)

                    Try
                        'clear the tree before adding items to it
                        Tree.Nodes.Clear()
                        For nCount As Integer = 0 To oTable.DataRowCount - 1
                            oTable.GetDataRow(sRow, nCount)
                            If Convert.ToInt32(sRow(0)) < 0 Then
                                Dim oNewPar As New TreeNode(sRow(1))
                                oNewPar.Name = sRow(0)
                                Tree.Nodes.Add(oNewPar)
                                sActual = "-1"
                            Else
                                Select Case True
                                    Case sRow(0).Substring(1, 4) = "0000"
                                        'test if the parent node has contents
                                        If Not String.IsNullOrWhiteSpace(oParent.Text) Then
                                            'add the previous child node to its parent node
                                            'and that parent node to the tree
                                            'before beginning with another parent node
                                            If Not String.IsNullOrWhiteSpace(oChild.Text) Then
                                                oParent.Nodes.Add(oChild)
                                            End If
                                            oChild = New TreeNode
                                            Tree.Nodes.Add(oParent)
                                        End If
                                        oParent = New TreeNode(sRow(1))
                                        oParent.Name = sRow(0)
                                        sActual = "-1"
                                    Case sActual <> sRow(0).Substring(2, 1) Or sActual = "-1"
                                        'if the child node changed, add the completed child
                                        'node to its parent node
                                        'start a new child node
                                        sActual = sRow(0).Substring(2, 1)
                                        If Not String.IsNullOrWhiteSpace(oChild.Text) Then
                                            oParent.Nodes.Add(oChild)
                                        End If
                                        oChild = New TreeNode(sRow(1))
                                        oChild.Name = sRow(0)
                                    Case Else
                                        Dim oGrand As New TreeNode(sRow(1))
                                        oGrand.Name = sRow(0)
                                        oChild.Nodes.Add(oGrand)
                                End Select
                            End If
                        Next nCount

                        'the following code will add the last nodes to the tree
                        If Not String.IsNullOrWhiteSpace(oParent.Text) Then
                            'add the last child node to its parent node
                            If Not String.IsNullOrWhiteSpace(oChild.Text) Then
                                oParent.Nodes.Add(oChild)
                            End If

                            'then, add this last parent node (and all its children) to the tree
                            Tree.Nodes.Add(oParent)
                        End If
                    Catch
                    End Try

            End Select

        End Using

        ' Rebuilt from the tree on every refresh. Add throws on a duplicate node Name or a
        ' duplicate path text, and nothing here catches it, so names and paths must be unique.
        Index2Text = New Dictionary(Of String, String)
        Text2Index = New Dictionary(Of String, String)
        Dim nCounter As Integer = 0
        ' With an empty tree this leaves a one-element array holding Nothing. With three nodes it
        ' ends up with length 3.
        ReDim ComboBox(nCounter)
        For Each oNode As TreeNode In GetChildren(Tree)
            ReDim Preserve ComboBox(nCounter)
            ' FullPath "Parent\Child" with the default separator becomes "Parent - Child".
            ' sActualSelect must use this same form to match.
            ComboBox(nCounter) = oNode.FullPath.Replace(Tree.PathSeparator, " - ")
            Index2Text.Add(oNode.Name, oNode.FullPath.Replace(Tree.PathSeparator, " - "))
            Text2Index.Add(oNode.FullPath.Replace(Tree.PathSeparator, " - "), oNode.Name)
            ' If several paths match, the last one in the walk stays selected.
            If oNode.FullPath.Replace(Tree.PathSeparator, " - ") = sActualSelect Then
                Me.Tree.SelectedNode = oNode
                Me.Tree.SelectedNode.BackColor = oAlternatingRowsColor
                oNode.Expand()
            End If
            nCounter += 1
        Next
        ' True only when every SqlDataSet call returned an empty message. Exceptions swallowed in
        ' the Catch blocks do not change this.
        If String.IsNullOrWhiteSpace(sMsg) Then
            bRetVal = True
        Else
            bRetVal = False
        End If
        Return bRetVal
    End Function

    Private Function SqlLanguageId(sValue As String) As String
        Dim nValue As Integer
        ' Only an invariant-culture integer is placed into the SQL text. Anything else becomes
        ' NULL, and in SQL "LangID = NULL" matches no row, so the tree stays empty.
        If Integer.TryParse(sValue, Globalization.NumberStyles.Integer, Globalization.CultureInfo.InvariantCulture, nValue) Then
            Return nValue.ToString(Globalization.CultureInfo.InvariantCulture)
        End If
        Return "NULL"
    End Function

    ''' <summary>
    ''' Depth-first walk with each parent before its children. This gives the order of the drop-down
    ''' entries.
    ''' </summary>
    Private Function GetChildren(objTree As TreeView) As List(Of TreeNode)
        Dim lstNodes As New List(Of TreeNode)
        For Each oNode As TreeNode In objTree.Nodes
            lstNodes.Add(oNode)
            Me.GetAllChildren(oNode, lstNodes)
        Next
        Return lstNodes
    End Function

    Private Sub GetAllChildren(parentNode As TreeNode, nodes As List(Of TreeNode))
        For Each oNode As TreeNode In parentNode.Nodes
            nodes.Add(oNode)
            Me.GetAllChildren(oNode, nodes)
        Next
    End Sub

End Class

''' <summary>
''' The kinds of tree that WadNorvivexTreeViews builds (its nType): 0 the locations, 1 the relevance
''' contexts, 2 the relevance contexts of LangId 999.
''' </summary>
Public Class ValueProvider
    Public Enum TypeNorvivexTree
        ID = 0
        Contexts = 1
        UserContexts = 2
    End Enum
End Class
