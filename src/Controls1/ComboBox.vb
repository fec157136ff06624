' Controls1.ComboBox: a combo box with a read-only state, the primary-key settings that the report
' engine reads, and per-item lists (Valences, ItemsColor, ItemsFont) parallel to Items.
Namespace Global.Controls1

    Public Class ComboBox
        Inherits System.Windows.Forms.ComboBox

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
        Public Property LanguageBox As Boolean
        Public Property AutoCompleteInList As Boolean
        Public Property DropDownListAlternativeDrawMode As Boolean
        Public Property NoTextSearchPatch As Boolean
        Public Property SqlStatement As String
        Public Property PrimaryKey As Boolean
        Public Property PrimaryKeyIndex As Integer
        ''' <summary>The combo lists the primary keys of the report (filled by the report engine).</summary>
        Public Property PrimayKeyList As Boolean
        Public Property PrimayKeyListEmptyEntry As Boolean
        ''' <summary>The valence of each item, by item index.</summary>
        Public Property Valences As New List(Of Integer)
        ''' <summary>Colour and font of each item, by item index, used when the items are owner-drawn.</summary>
        Public Property ItemsColor As New List(Of Color)
        Public Property ItemsFont As New List(Of Font)

        Private bReadOnly As Boolean

        ''' <summary>A read-only combo keeps its selection: it takes no typing and does not open.</summary>
        Public Property [ReadOnly] As Boolean
            Get
                Return bReadOnly
            End Get
            Set(value As Boolean)
                bReadOnly = value
                If value Then Me.DroppedDown = False
            End Set
        End Property

        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If bReadOnly AndAlso e.KeyCode <> Keys.Tab Then
                e.Handled = True
                e.SuppressKeyPress = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        Protected Overrides Sub OnKeyPress(e As KeyPressEventArgs)
            If bReadOnly Then e.Handled = True
            MyBase.OnKeyPress(e)
        End Sub

        Protected Overrides Sub OnDropDown(e As EventArgs)
            MyBase.OnDropDown(e)
            If bReadOnly Then Me.BeginInvoke(New MethodInvoker(Sub() Me.DroppedDown = False))
        End Sub

        Private bIndexChangedWhileDroppedDown As Boolean

        ' Mono changes the index before it closes the list, so handlers that skip the change while
        ' the list is open hear of the choice again once it has closed.
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            bIndexChangedWhileDroppedDown = Me.DroppedDown
            MyBase.OnSelectedIndexChanged(e)
        End Sub

        Protected Overrides Sub OnDropDownClosed(e As EventArgs)
            MyBase.OnDropDownClosed(e)
            If bIndexChangedWhileDroppedDown Then
                bIndexChangedWhileDroppedDown = False
                Me.BeginInvoke(New MethodInvoker(Sub() MyBase.OnSelectedIndexChanged(EventArgs.Empty)))
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            If bReadOnly Then
                If TypeOf e Is HandledMouseEventArgs Then CType(e, HandledMouseEventArgs).Handled = True
                Return
            End If
            MyBase.OnMouseWheel(e)
        End Sub

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            MyBase.OnDrawItem(e)
            If e.Index < 0 OrElse Me.DrawMode = DrawMode.Normal Then Return
            Dim oFont As Font = If(ItemsFont IsNot Nothing AndAlso e.Index < ItemsFont.Count AndAlso ItemsFont(e.Index) IsNot Nothing, ItemsFont(e.Index), e.Font)
            Dim oColor As Color = If(ItemsColor IsNot Nothing AndAlso e.Index < ItemsColor.Count AndAlso Not ItemsColor(e.Index).IsEmpty, ItemsColor(e.Index), e.ForeColor)
            If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then oColor = e.ForeColor
            e.DrawBackground()
            TextRenderer.DrawText(e.Graphics, Me.GetItemText(Me.Items(e.Index)), oFont, e.Bounds, oColor, TextFormatFlags.Left Or TextFormatFlags.VerticalCenter)
            e.DrawFocusRectangle()
        End Sub
    End Class

End Namespace
