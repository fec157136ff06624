' Controls1: Frame (group box, root of a report layout), ToggleSwitch, TreeView with multi-select,
' and DateTimePicker that can paint itself so that its BackColor shows.
Namespace Global.Controls1

    ''' <summary>
    ''' Group box whose Editable mode lets the user drag or delete the controls placed directly
    ''' inside it; controls inside nested containers are not hooked.
    ''' </summary>
    Public Class Frame
        Inherits System.Windows.Forms.GroupBox

        Public Property ReducedEditable As Boolean
        Public Property TextOnlyEditable As Boolean
        Public Property Mark As Boolean
        Public Property FitToGrid As Boolean
        ''' <summary>
        ''' Grid step used by EditMouseMove when FitToGrid is on. Snapping happens only when both X
        ''' and Y are above zero.
        ''' </summary>
        Public Property FitToGridSize As Point
        Public Property FixLanguage As Boolean
        Public Property Glass As Boolean
        Public Property Root As Boolean
        ''' <summary>Texts of the edit-mode context menu, by option number.</summary>
        Public Property TranslateContextMenuOptions As Dictionary(Of Integer, String)
        ''' <summary>
        ''' Text of the Yes/No question shown before the Del key removes a control; the frame's own
        ''' Text is the dialog caption.
        ''' </summary>
        Public Property TranslateDeleteQuestion As String

        ''' <summary>
        ''' Backing field for Editable. It starts False, so no handlers are attached until Editable
        ''' is first set True.
        ''' </summary>
        Private bEditable As Boolean
        ''' <summary>
        ''' Mouse position inside the dragged control at the moment the left button went down, in
        ''' that control's client coordinates.
        ''' </summary>
        Private oDragStart As Point

        ''' <summary>Edit mode: the controls in the frame can be moved with the mouse (on the grid with FitToGrid)
        ''' and deleted with the Del key after TranslateDeleteQuestion; TextOnlyEditable allows neither,
        ''' ReducedEditable no deleting.</summary>
        Public Property Editable As Boolean
            Get
                Return bEditable
            End Get
            Set(value As Boolean)
                ' Setting the same value again returns here. Without this check, AddHandler would
                ' attach a second copy of each handler, and every mouse move would then shift the
                ' control twice.
                If value = bEditable Then Return
                bEditable = value
                ' Only the controls present at this moment are hooked or unhooked. A control added
                ' while Editable is already True gets no handlers until Editable is set False and
                ' then True again.
                For Each oControl As Control In Me.Controls
                    If value Then
                        AddHandler oControl.MouseDown, AddressOf EditMouseDown
                        AddHandler oControl.MouseMove, AddressOf EditMouseMove
                        AddHandler oControl.KeyDown, AddressOf EditKeyDown
                    Else
                        RemoveHandler oControl.MouseDown, AddressOf EditMouseDown
                        RemoveHandler oControl.MouseMove, AddressOf EditMouseMove
                        RemoveHandler oControl.KeyDown, AddressOf EditKeyDown
                    End If
                Next
            End Set
        End Property

        Private Sub EditMouseDown(sender As Object, e As MouseEventArgs)
            If e.Button = MouseButtons.Left Then
                ' The start point stays fixed for the whole drag. EditMouseMove measures the mouse
                ' against it in the control's own coordinates, which move along with the control.
                oDragStart = e.Location
                ' Focus sends later key presses to this control, so the Del key in EditKeyDown
                ' acts on the control that was clicked last.
                CType(sender, Control).Focus()
            End If
        End Sub

        Private Sub EditMouseMove(sender As Object, e As MouseEventArgs)
            ' TextOnlyEditable blocks moving. A move without the left button held is only hovering
            ' and is ignored.
            If e.Button <> MouseButtons.Left OrElse TextOnlyEditable Then Return
            Dim oControl As Control = CType(sender, Control)
            ' New position is the old position plus the mouse's offset from the grab point.
            ' Example: a control at (50,40) grabbed at (10,5), with the mouse now at (13,9), goes
            ' to (53,44).
            Dim oLocation As New Point(oControl.Left + e.X - oDragStart.X, oControl.Top + e.Y - oDragStart.Y)
            ' A zero grid size would make the division below infinite, and CInt would then throw,
            ' so snapping needs both steps to be positive.
            If FitToGrid AndAlso FitToGridSize.X > 0 AndAlso FitToGridSize.Y > 0 Then
                ' Each coordinate is rounded to the nearest multiple of the grid step. Example:
                ' (53,44) on a 10x10 grid becomes (50,40). Math.Round rounds halves to even, so 25
                ' becomes 20, not 30.
                oLocation = New Point(CInt(Math.Round(oLocation.X / FitToGridSize.X)) * FitToGridSize.X, CInt(Math.Round(oLocation.Y / FitToGridSize.Y)) * FitToGridSize.Y)
            End If
            oControl.Location = oLocation
        End Sub

        Private Sub EditKeyDown(sender As Object, e As KeyEventArgs)
            ' Deleting needs the Del key and neither TextOnlyEditable nor ReducedEditable set.
            If e.KeyCode <> Keys.Delete OrElse TextOnlyEditable OrElse ReducedEditable Then Return
            Dim oControl As Control = CType(sender, Control)
            If MessageBox.Show(TranslateDeleteQuestion, Me.Text, MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                ' Remove only takes the control out of the frame; the following Dispose frees it
                ' and its window handle.
                Me.Controls.Remove(oControl)
                oControl.Dispose()
            End If
        End Sub
    End Class

    ''' <summary>
    ''' Check box painted as a sliding switch. Checked and CheckedChanged are the normal CheckBox
    ''' behaviour; only the drawing is replaced.
    ''' </summary>
    Public Class ToggleSwitch
        Inherits System.Windows.Forms.CheckBox

        Public Enum ToggleButtonStyle
            MacRoundStyle = 0
            [Shadows]
        End Enum

        Public Property Code As String
        Public Property OldName As String
        Public Property Editable As Boolean
        Public Property ReducedEditable As Boolean
        Public Property TextOnlyEditable As Boolean
        Public Property Mark As Boolean
        Public Property FitToGrid As Boolean
        Public Property FitToGridSize As Point
        Public Property FixLanguage As Boolean
        Public Property Glass As Boolean
        Public Property HelpKeyword As String
        Public Property HelpNamespace As String
        Public Property HelpString As String
        Public Property HelpNavigator As HelpNavigator
        Public Property ShowHelp As Boolean
        Private sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return sToolTipText
            End Get
            Set(value As String)
                sToolTipText = value
                ' Every control goes through the one shared ToolTip component, so setting a new
                ' text replaces this control's earlier tip.
                ShowToolTipText(Me, value)
            End Set
        End Property
        Public Property ToggleStyle As ToggleButtonStyle
        ''' <summary>
        ''' Default colours of the track; the knob is always white.
        ''' </summary>
        Public Property CheckedColor As Color = Color.LimeGreen
        Public Property UncheckedColor As Color = Color.Gray

        ''' <summary>Draws a switch (track in CheckedColor/UncheckedColor, round knob) followed by the text.</summary>
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            Dim g As Graphics = e.Graphics
            ' The whole client area is repainted here, so nothing of the standard check box shows
            ' through.
            g.Clear(Me.BackColor)
            g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
            ' Track height follows the control height minus 2, clamped to 8..18. Example: a height
            ' of 24 gives 18, so the track is 36x18 at y=3. Below a height of 10 the track stays 8
            ' high and overhangs the control.
            Dim nHeight As Integer = Math.Max(8, Math.Min(Me.ClientSize.Height - 2, 18))
            Dim oTrack As New Rectangle(1, (Me.ClientSize.Height - nHeight) \ 2, nHeight * 2, nHeight)
            Using oPath As New Drawing2D.GraphicsPath, oBrush As New SolidBrush(If(Me.Checked, CheckedColor, UncheckedColor))
                ' Left half circle from 90 to 270 degrees, then the right half circle from 270
                ' degrees. CloseFigure joins them into a capsule whose straight edges run between
                ' the arcs.
                oPath.AddArc(oTrack.X, oTrack.Y, nHeight, nHeight, 90, 180)
                oPath.AddArc(oTrack.Right - nHeight, oTrack.Y, nHeight, nHeight, 270, 180)
                oPath.CloseFigure()
                g.FillPath(oBrush, oPath)
            End Using
            ' Knob is inset 2px inside the track, at the right end when checked. Example: with an
            ' 18-high track, Right is 37, so the knob is at x=21 when checked and x=3 when not,
            ' 14x14 in size.
            Dim oKnob As New Rectangle(If(Me.Checked, oTrack.Right - nHeight, oTrack.X) + 2, oTrack.Y + 2, nHeight - 4, nHeight - 4)
            ' The shadow is drawn before the knob and offset by 1px down and right, so only its
            ' lower right edge stays visible.
            If ToggleStyle = ToggleButtonStyle.Shadows Then
                Using oShadow As New SolidBrush(Color.FromArgb(80, Color.Black))
                    g.FillEllipse(oShadow, New Rectangle(oKnob.X + 1, oKnob.Y + 1, oKnob.Width, oKnob.Height))
                End Using
            End If
            g.FillEllipse(Brushes.White, oKnob)
            ' Text starts 4px right of the track. Its width is clamped at 0 so that a very narrow
            ' control does not give a negative rectangle.
            Dim oText As New Rectangle(oTrack.Right + 4, 0, Math.Max(0, Me.ClientSize.Width - oTrack.Right - 4), Me.ClientSize.Height)
            TextRenderer.DrawText(g, Me.Text, Me.Font, oText, If(Me.Enabled, Me.ForeColor, SystemColors.GrayText), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
        End Sub
    End Class

    ''' <summary>
    ''' Tree view that can keep several selected nodes. The extra ones are shown by painting node
    ''' colours, because the native control highlights only one node.
    ''' </summary>
    Public Class TreeView
        Inherits System.Windows.Forms.TreeView

        Public Enum eKeyType
            Normal = 0
        End Enum
        Public Enum eTreeMode
            Normal = 0
        End Enum

        Public Property Editable As Boolean
        Public Property ReducedEditable As Boolean
        Public Property TextOnlyEditable As Boolean
        Public Property Mark As Boolean
        Public Property FitToGrid As Boolean
        Public Property FitToGridSize As Point
        Public Property HelpKeyword As String
        Public Property HelpNamespace As String
        Public Property HelpString As String
        Public Property HelpNavigator As HelpNavigator
        Public Property ShowHelp As Boolean
        Private sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return sToolTipText
            End Get
            Set(value As String)
                sToolTipText = value
                ShowToolTipText(Me, value)
            End Set
        End Property
        Public Property KeyType As eKeyType
        Public Property TreeViewMode As eTreeMode
        Public Property BasePath As String
        Public Property NewNodeName As String
        Public Property AllowUserCopyPasteEndNode As Boolean
        Public Property AllowUserCopyPasteNode As Boolean
        Public Property AllowUserCutEndNode As Boolean
        Public Property AllowUserCutNode As Boolean
        Public Property AllowUserDeleteEndNode As Boolean
        Public Property AllowUserDeleteLastNode As Boolean
        Public Property AllowUserDeleteNode As Boolean
        Public Property AllowUserDeleteSubNodes As Boolean
        Public Property AllowUserMoveNode As Boolean
        Public Property AllowUserMoveUpDownNode As Boolean
        Public Property AllowUserNewEndSubNode As Boolean
        Public Property AllowUserNewNode As Boolean
        Public Property AllowUserNewSubNode As Boolean
        Public Property AllowUserPasteSubNode As Boolean
        Public Property AllowUserRenameEndNode As Boolean
        Public Property AllowUserRenameNode As Boolean
        ''' <summary>With Multiselect, Ctrl+selecting a node adds it to SelectedNodes (or takes it out).</summary>
        Public Property Multiselect As Boolean

        ''' <summary>
        ''' List instance returned by SelectedNodes. Callers get this same object, not a copy, so
        ''' its contents change with later selections.
        ''' </summary>
        Private ReadOnly lstSelectedNodes As New List(Of TreeNode)

        ''' <summary>The selected nodes; without Multiselect this is the selected node alone.</summary>
        Public ReadOnly Property SelectedNodes As List(Of TreeNode)
            Get
                ' Without Multiselect the list is rebuilt from SelectedNode on every read, and
                ' anything left from an earlier Multiselect period is dropped.
                If Not Multiselect Then
                    lstSelectedNodes.Clear()
                    If Me.SelectedNode IsNot Nothing Then lstSelectedNodes.Add(Me.SelectedNode)
                End If
                Return lstSelectedNodes
            End Get
        End Property

        Protected Overrides Sub OnAfterSelect(e As TreeViewEventArgs)
            If Multiselect AndAlso e.Node IsNot Nothing Then
                If (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                    ' Ctrl on a node that is already selected deselects it, unless it is the only
                    ' one. A Ctrl-click therefore never empties the selection.
                    If lstSelectedNodes.Contains(e.Node) AndAlso lstSelectedNodes.Count > 1 Then
                        lstSelectedNodes.Remove(e.Node)
                        MarkNode(e.Node, False)
                    ElseIf Not lstSelectedNodes.Contains(e.Node) Then
                        lstSelectedNodes.Add(e.Node)
                    End If
                Else
                    ' A plain click clears the colour of every previously selected node before the
                    ' list shrinks to the new node.
                    For Each oNode As TreeNode In lstSelectedNodes
                        MarkNode(oNode, False)
                    Next
                    lstSelectedNodes.Clear()
                    lstSelectedNodes.Add(e.Node)
                End If
                ' All remaining nodes are repainted as selected, including one just added with
                ' Ctrl.
                For Each oNode As TreeNode In lstSelectedNodes
                    MarkNode(oNode, True)
                Next
            End If
            ' The base event is raised after the list is updated, so AfterSelect handlers already
            ' see the new SelectedNodes.
            MyBase.OnAfterSelect(e)
        End Sub

        Private Shared Sub MarkNode(oNode As TreeNode, bMark As Boolean)
            ' Color.Empty hands the node back to the tree's own BackColor and ForeColor.
            oNode.BackColor = If(bMark, SystemColors.Highlight, Color.Empty)
            oNode.ForeColor = If(bMark, SystemColors.HighlightText, Color.Empty)
        End Sub
    End Class

    ''' <summary>
    ''' Date picker that, with UserPaint on, draws itself so that BackColor and ForeColor take
    ''' effect. The native control ignores them in its text area.
    ''' </summary>
    Public Class DateTimePicker
        Inherits System.Windows.Forms.DateTimePicker

        Public Property Code As String
        Public Property OldName As String
        Public Property Editable As Boolean
        Public Property ReducedEditable As Boolean
        Public Property TextOnlyEditable As Boolean
        Public Property Mark As Boolean
        Public Property FitToGrid As Boolean
        Public Property FitToGridSize As Point
        Public Property FixLanguage As Boolean
        Public Property HelpKeyword As String
        Public Property HelpNamespace As String
        Public Property HelpString As String
        Public Property HelpNavigator As HelpNavigator
        Public Property ShowHelp As Boolean
        Private sToolTipText As String
        Public Property ToolTipText As String
            Get
                Return sToolTipText
            End Get
            Set(value As String)
                sToolTipText = value
                ShowToolTipText(Me, value)
            End Set
        End Property
        Public Property PrimaryKey As Boolean
        Public Property PrimaryKeyIndex As Integer

        Private bUserPaint As Boolean

        ''' <summary>The picker paints itself (BackColor, text, drop-down button), so that BackColor shows.</summary>
        Public Property UserPaint As Boolean
            Get
                Return bUserPaint
            End Get
            Set(value As Boolean)
                bUserPaint = value
                ' The UserPaint style sends painting to OnPaint instead of the native control.
                ' AllPaintingInWmPaint and OptimizedDoubleBuffer avoid flicker from a separate
                ' background erase.
                Me.SetStyle(ControlStyles.UserPaint Or ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer, value)
                Me.Invalidate()
            End Set
        End Property

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            ' With UserPaint off, the native drawing is kept unchanged.
            If Not bUserPaint Then
                MyBase.OnPaint(e)
                Return
            End If
            ' The drop-down button is as wide as a vertical scroll bar, so it matches the system
            ' metrics.
            Dim nButton As Integer = SystemInformation.VerticalScrollBarWidth
            Dim oRect As Rectangle = Me.ClientRectangle
            ' A disabled picker is filled with the system control colour instead of BackColor.
            Using oBrush As New SolidBrush(If(Me.Enabled, Me.BackColor, SystemColors.Control))
                e.Graphics.FillRectangle(oBrush, oRect)
            End Using
            ControlPaint.DrawBorder(e.Graphics, oRect, SystemColors.ControlDark, ButtonBorderStyle.Solid)
            ' The text area stops 4px short of the button; its width is clamped at 0 on very
            ' narrow pickers.
            Dim oText As New Rectangle(2, 0, Math.Max(0, oRect.Width - nButton - 4), oRect.Height)
            TextRenderer.DrawText(e.Graphics, Me.Text, Me.Font, oText, If(Me.Enabled, Me.ForeColor, SystemColors.GrayText), TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            ControlPaint.DrawComboButton(e.Graphics, New Rectangle(oRect.Right - nButton - 1, 1, nButton, Math.Max(1, oRect.Height - 2)),
                                         If(Me.Enabled, ButtonState.Normal, ButtonState.Inactive))
        End Sub

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            ' Changing BackColor triggers a repaint so that the self-drawn background shows the
            ' new colour at once.
            Me.Invalidate()
        End Sub
    End Class

End Namespace
