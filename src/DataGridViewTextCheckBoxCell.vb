' Provides a check box column whose cells also draw a text caption to the right of the box. Each
' cell first paints the standard check box through the base class, then draws Text using its own
' Font and Color. When those are unset, it uses the cell style's font and fore colour, and it uses
' gray when Enabled is False. The column's CellTemplate setter rejects any cell that is not this
' type.
Option Explicit On
Option Strict On

Imports System.Windows.Forms
Imports System.Drawing

Public Class DataGridViewTextCheckBoxColumn
    Inherits DataGridViewCheckBoxColumn
    Public Sub New()
        MyBase.New()
    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
  Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            ' Each read builds a new cell with default Font, Color, Text and Enabled, rather than
            ' returning the stored template.
            Return New DataGridViewTextCheckBoxCell
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewCell)
            ' Ensure that the cell used for the template is a DataGridViewTextCheckBoxCell.
            If (value IsNot Nothing) AndAlso _
           Not GetType(DataGridViewTextCheckBoxCell).IsAssignableFrom(value.GetType()) Then
                Throw New InvalidCastException("Must be a TextCheckboxCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

End Class

Public Class DataGridViewTextCheckBoxCell
    Inherits DataGridViewCheckBoxCell

    Dim _Font As Font

    Public Property Font() As Font
        Get
            Return _Font
        End Get
        Set(ByVal value As Font)
            _Font = value
        End Set
    End Property

    Dim _Color As Color

    Public Property Color() As Color
        Get
            Return _Color
        End Get
        Set(ByVal value As Color)
            _Color = value
        End Set
    End Property

    Dim _Text As String
    Public Property Text() As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
        End Set
    End Property


    ''' <summary>
    ''' Paint uses this only to pick the caption colour; the check box itself is drawn by the base
    ''' class either way.
    ''' </summary>
    Dim _Enabled As Boolean = True

    Public Property Enabled() As Boolean
        Get
            Return _Enabled
        End Get
        Set(ByVal value As Boolean)
            _Enabled = value
        End Set
    End Property

    Protected Overrides Sub Paint(ByVal graphics As System.Drawing.Graphics, ByVal clipBounds As System.Drawing.Rectangle, ByVal cellBounds As System.Drawing.Rectangle, ByVal rowIndex As Integer, ByVal elementState As System.Windows.Forms.DataGridViewElementStates, ByVal value As Object, ByVal formattedValue As Object, ByVal errorText As String, ByVal cellStyle As System.Windows.Forms.DataGridViewCellStyle, ByVal advancedBorderStyle As System.Windows.Forms.DataGridViewAdvancedBorderStyle, ByVal paintParts As System.Windows.Forms.DataGridViewPaintParts)
        MyBase.Paint(graphics, clipBounds, cellBounds, rowIndex, elementState, value, formattedValue, errorText, cellStyle, advancedBorderStyle, paintParts)
        ' The style font is written back into the property, so later paints keep it even if the
        ' cell style changes.
        If Font Is Nothing Then Font = cellStyle.Font
        Dim textColor As System.Drawing.Color = Color
        If Enabled Then
            ' An unassigned Color is Empty, so the caption falls back to the style's ForeColor.
            If textColor.IsEmpty Then textColor = cellStyle.ForeColor
        Else
            textColor = System.Drawing.Color.Gray
        End If
        GetContentBounds(rowIndex)
        Dim pt As New Point
        pt.Y = cellBounds.Y + 2
        ' ContentBounds is relative to the cell, so cellBounds.X is added: for a cell at X=100
        ' whose check box ends at 20, the caption starts at X=122.
        pt.X = cellBounds.X + ContentBounds.Right + 2
        ' The caption drawn is Text.
        Using brush As New SolidBrush(textColor)
            graphics.DrawString(Text, Font, brush, pt)
        End Using
    End Sub
End Class
