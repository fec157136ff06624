' Paints tool strip and menu surfaces flat: each override lets the base renderer draw first, then
' paints over it with a solid brush in the back color. Separators also get a one-pixel line in the
' fore color. The two colors and the flag are set once in the constructor and read by every paint
' call.
Imports System
Imports System.Drawing
Imports System.Windows.Forms

Public Class CustomToolStripSeparatorRenderer
	Inherits ToolStripRenderer
	Private oForeColor As Color
	Private oBackColor As Color
	''' <summary>
	''' True draws separators as horizontal lines across the item; False draws vertical lines down
	''' it.
	''' </summary>
	Private bMenu As Boolean

	Public Sub New(ByVal oForeColor As Color, ByVal oBackColor As Color, ByVal bMenu As Boolean)
		Me.oForeColor = oForeColor
		Me.oBackColor = oBackColor
		Me.bMenu = bMenu
	End Sub

	Protected Overrides Sub OnRenderSeparator(ByVal e As ToolStripSeparatorRenderEventArgs)
		MyBase.OnRenderSeparator(e)

		'background
		Using oBackBrush As New SolidBrush(oBackColor)
			Dim oRectangle As New Rectangle(-3, 0, e.Item.Width + 2, e.Item.Height)
			e.Graphics.FillRectangle(oBackBrush, oRectangle)
		End Using

		'separator
		If bMenu = True Then
			Using oForeBrush As New SolidBrush(oForeColor)
				' Integer division puts the line on the middle row, e.g. height 9 gives y = 4.
				Dim oRectangle As New Rectangle(0, e.Item.Height \ 2, e.Item.Width, 1)
				e.Graphics.FillRectangle(oForeBrush, oRectangle)
			End Using
		Else
			Using oForeBrush As New SolidBrush(oForeColor)
				Dim oRectangle As New Rectangle(e.Item.Width \ 2, 0, 1, e.Item.Height)
				e.Graphics.FillRectangle(oForeBrush, oRectangle)
			End Using
		End If
	End Sub

	Protected Overrides Sub OnRenderMenuItemBackground(ByVal e As ToolStripItemRenderEventArgs)
		MyBase.OnRenderMenuItemBackground(e)

		'background
		Using oBackBrush As New SolidBrush(oBackColor)
			' Leaves a 2-pixel margin on each side; width 20 fills x 2 to 17.
			Dim oRectangle As New Rectangle(2, 0, e.Item.Width - 4, e.Item.Height)
			e.Graphics.FillRectangle(oBackBrush, oRectangle)
		End Using
	End Sub

	Protected Overrides Sub OnRenderItemBackground(ByVal e As ToolStripItemRenderEventArgs)
		MyBase.OnRenderItemBackground(e)

		'background
		Using oBackBrush As New SolidBrush(oBackColor)
			Dim oRectangle As New Rectangle(2, 0, e.Item.Width - 4, e.Item.Height)
			e.Graphics.FillRectangle(oBackBrush, oRectangle)
		End Using
	End Sub

	Protected Overrides Sub OnRenderToolStripBackground(ByVal e As ToolStripRenderEventArgs)
		MyBase.OnRenderToolStripBackground(e)

		'background
		Using oBackBrush As New SolidBrush(oBackColor)
			e.Graphics.FillRectangle(oBackBrush, e.AffectedBounds)
		End Using
	End Sub
End Class
