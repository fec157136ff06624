Option Explicit On
Option Strict On

Imports System.Windows.Forms
''' <summary>
''' Column whose cells are DataGridViewMaskedTextBoxCell, using that cell as its template.
''' </summary>
Public Class DataGridViewMaskedTextBoxColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New DataGridViewMaskedTextBoxCell())
    End Sub

    ''' <summary>
    ''' Hidden keeps the designer from writing the template into form code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewCell)
            ' Ensure that the cell used for the template is a MaskedTextBoxCell.
            If (value IsNot Nothing) AndAlso _
            Not GetType(DataGridViewMaskedTextBoxCell).IsAssignableFrom(value.GetType()) Then
                ' Rejects a template of another cell type before it reaches the base.
                Throw New InvalidCastException("Must be a MaskedTextBoxCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

End Class
''' <summary>
''' Text-box cell holding a Decimal, edited in a MaskedTextBox.
''' </summary>
Public Class DataGridViewMaskedTextBoxCell
    Inherits DataGridViewTextBoxCell

    Private nMinimum As Decimal
    Private nMaximum As Decimal
    Private nDecimalPlaces As Integer

    Public Sub New()
        nMinimum = 0
        nMaximum = 100
        nDecimalPlaces = 0
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)

        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)

        ' The grid creates the editor from EditType, so this cast holds only while EditType
        ' returns DataGridViewMaskedTextBoxEditingControl.
        Dim ctl As DataGridViewMaskedTextBoxEditingControl = DirectCast(DataGridView.EditingControl, DataGridViewMaskedTextBoxEditingControl)

        ' CDec fails on Nothing, DBNull or non-numeric values. The exception is swallowed and the
        ' text set by the base call stays. Decimal keeps its scale, so 2.50D is shown as "2.50",
        ' with the current culture's separator.
        Try
            ctl.Text = CDec(Me.Value).ToString
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Override the Clone method.
    ''' </summary>
    Public Overrides Function Clone() As Object
        ' The base copy carries none of this class's fields. On the clone they hold the
        ' constructor values 0, 100 and 0.
        Return TryCast(MyBase.Clone(), DataGridViewMaskedTextBoxCell)
    End Function

    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(DataGridViewMaskedTextBoxEditingControl)
        End Get
    End Property

    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            ' The grid parses the editor's text to Decimal on commit.
            Return GetType(Decimal)
        End Get
    End Property

End Class

''' <summary>
''' MaskedTextBox hosted by the grid for DataGridViewMaskedTextBoxCell.
''' </summary>
Class DataGridViewMaskedTextBoxEditingControl
    Inherits MaskedTextBox
    Implements IDataGridViewEditingControl

    '' The parent DataGridView control hosting the masked text box control.
    Private dataGridViewControl As DataGridView

    '' Whether the value of the hosted masked text box control has changed.
    Private valueIsChanged As Boolean = False

    '' The index of the row containing the masked text box control.
    Private rowIndexNum As Integer

    Public Sub New()
        MyBase.New()

    End Sub

    ''' <summary>
    ''' IDataGridViewEditingControl: getter/setter for the cell editing control's formatted value.
    ''' </summary>
    ''' <value>Value.</value>
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' Returns the text as the box shows it; conversion to Decimal is left to the grid.
            Return MyBase.Text
        End Get
        Set(ByVal Value As Object)
            ' Non-string values are ignored. CDec parses with the current culture, so "007"
            ' becomes "7"; text that is not a number throws InvalidCastException.
            If TypeOf Value Is String Then
                MyBase.Text = CDec(Value).ToString
            End If
        End Set
    End Property

    ''' <summary>
    ''' IDataGridViewEditingControl: returns the formatted value of the cell for the specified context.
    ''' </summary>
    ''' <param name="context">dataGridView.</param>
    Public Function GetEditingControlFormattedValue( _
    ByVal context As DataGridViewDataErrorContexts) _
    As Object Implements IDataGridViewEditingControl.GetEditingControlFormattedValue
        Return Me.Text
    End Function

    ''' <summary>
    ''' IDataGridViewEditingControl: initializes the appearance of the control.
    ''' </summary>
    ''' <param name="dataGridViewCellStyle">Style (Font, ForeColor, BackColor).</param>
    Public Sub ApplyCellStyleToEditingControl( _
    ByVal dataGridViewCellStyle As DataGridViewCellStyle) _
    Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
        Me.ForeColor = dataGridViewCellStyle.ForeColor
        Me.BackColor = dataGridViewCellStyle.BackColor

    End Sub

    ''' <summary>
    ''' IDataGridViewEditingControl: gets or sets the index of the parent row containing the cell being edited.
    ''' </summary>
    Public Property EditingControlRowIndex() As Integer Implements IDataGridViewEditingControl.EditingControlRowIndex
        Get
            Return Me.rowIndexNum
        End Get
        Set(ByVal value As Integer)
            Me.rowIndexNum = value
        End Set
    End Property

    ''' <summary>
    ''' IDataGridViewEditingControl: answers the question "Is the specified key one that the editing control 
    ''' needs to process"
    ''' </summary>
    ''' <param name="key">Keys (accepted the TAB key) to check.</param>
    ''' <param name="dataGridViewWantsInputKey">This parameter is ignored.</param>
    Public Function EditingControlWantsInputKey( _
    ByVal key As Keys, _
    ByVal dataGridViewWantsInputKey As Boolean) _
    As Boolean Implements IDataGridViewEditingControl.EditingControlWantsInputKey
        ' Ignore the parameter as all we'll take are Left, Up, Right, Down.

        ' Let the MaskedTextBox handle the keys listed.
        Select Case key And Keys.KeyCode
            ' Modifier keys are masked off first. Left and Right move the caret inside the box;
            ' other keys, Tab and Enter included, go to the grid.
            Case Keys.Left, Keys.Up, Keys.Down, Keys.Right, _
                Keys.Home, Keys.End, Keys.PageDown, Keys.PageUp

                Return True
            Case Else
                Return False
        End Select
    End Function

    ''' <summary>
    ''' IDataGridViewEditingControl: prepares the editing control for editing interactively by user.
    ''' </summary>
    ''' <param name="selectAll">Whether to select all the content after preparation or not.</param>
    Public Sub PrepareEditingControlForEdit( _
    ByVal selectAll As Boolean) Implements _
    IDataGridViewEditingControl.PrepareEditingControlForEdit

    End Sub

    ''' <summary>
    ''' IDataGridViewEditingControl: determines whether the cell content must be 
    ''' repositioned when the editing control's value has changed.
    ''' </summary>
    ''' <value>Repositioning flag.</value>
    Public ReadOnly Property RepositionEditingControlOnValueChange() _
        As Boolean Implements _
        IDataGridViewEditingControl.RepositionEditingControlOnValueChange

        Get
            Return False
        End Get

    End Property


    ''' <summary>
    ''' IDataGridViewEditingControl: the data grid view hosting this control.
    ''' </summary>
    ''' <value>Data Grid View.</value>
    Public Property EditingControlDataGridView() As DataGridView _
        Implements IDataGridViewEditingControl.EditingControlDataGridView
        Get
            Return Me.dataGridViewControl
        End Get
        Set(ByVal value As DataGridView)
            Me.dataGridViewControl = value
        End Set
    End Property

    ''' <summary>
    ''' IDataGridViewEditingControl: Whether the editing control's value has changed.
    ''' </summary>
    Public Property EditingControlValueChanged() As Boolean Implements _
        IDataGridViewEditingControl.EditingControlValueChanged
        Get
            Return Me.valueIsChanged
        End Get
        Set(ByVal value As Boolean)
            Me.valueIsChanged = value
        End Set
    End Property

    ''' <summary>
    ''' IDataGridViewEditingControl: Cursor to use when editing the cell
    ''' </summary>
    Public ReadOnly Property EditingPanelCursor() As Cursor Implements _
    IDataGridViewEditingControl.EditingPanelCursor
        Get
            Return Me.Cursor
        End Get
    End Property

    ''' <summary>
    ''' Handle value is changed. notify data grid view "the value is dirty now!".
    ''' </summary>
    Protected Sub OnValueChanged(ByVal eventargs As System.EventArgs)
        ' Notify the DataGridView that the contents of the cell
        ' have changed.
        Me.valueIsChanged = True
        ' EditingControlDataGridView must be set before this runs. The grid then commits the text
        ' when the cell is left.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        ' Raises TextChanged with the same arguments.
        MyBase.OnTextChanged(eventargs)
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        OnValueChanged(e)
    End Sub
End Class
