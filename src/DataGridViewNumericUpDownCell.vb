Option Explicit On
Option Strict On

Imports System.Windows.Forms
''' <summary>
''' Column of DataGridViewNumericUpDownCell. Maximum, Minimum and DecimalPlaces are forwarded to its
''' template.
''' </summary>
Public Class DataGridViewNumericUpDownColumn
    Inherits DataGridViewColumn

    Public Sub New()
        MyBase.New(New DataGridViewNumericUpDownCell())
    End Sub

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Overrides Property CellTemplate() As System.Windows.Forms.DataGridViewCell
        Get
            Return MyBase.CellTemplate
        End Get
        Set(ByVal value As System.Windows.Forms.DataGridViewCell)
            ' Ensure that the cell used for the template is a NumericUpDownCell.
            If (value IsNot Nothing) AndAlso _
            Not GetType(DataGridViewNumericUpDownCell).IsAssignableFrom(value.GetType()) Then
                Throw New InvalidCastException("Must be a NumericUpDownCell")
            End If
            MyBase.CellTemplate = value
        End Set
    End Property

    Public ReadOnly Property NumericUpDownCellTemplate() As DataGridViewNumericUpDownCell
        Get
            ' Throws InvalidCastException if the template is another cell type. Returns Nothing if
            ' no template is set, and the properties below then dereference it.
            Return CType(Me.CellTemplate, DataGridViewNumericUpDownCell)
        End Get
    End Property

    ''' <summary>
    ''' Writes go only to the template. Cells already in the grid keep their own values; new rows
    ''' get them through Clone. Hidden means a designer setting is not written to form code, so set
    ''' these in code.
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Maximum() As Decimal
        Get
            Return NumericUpDownCellTemplate.Maximum
        End Get
        Set(ByVal value As Decimal)
            NumericUpDownCellTemplate.Maximum = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property Minimum() As Decimal
        Get
            Return NumericUpDownCellTemplate.Minimum
        End Get
        Set(ByVal value As Decimal)
            NumericUpDownCellTemplate.Minimum = value
        End Set
    End Property

    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property DecimalPlaces() As Integer
        Get
            Return NumericUpDownCellTemplate.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            NumericUpDownCellTemplate.DecimalPlaces = value
        End Set
    End Property


End Class
''' <summary>
''' Text-box cell holding a Decimal, edited in a NumericUpDown. The range and decimal places are
''' kept per cell and pushed to the editor at the start of each edit.
''' </summary>
Public Class DataGridViewNumericUpDownCell
    Inherits DataGridViewTextBoxCell

    Private nMinimum As Decimal
    Private nMaximum As Decimal
    Private nDecimalPlaces As Integer

    Public Sub New()
        ' Defaults are a range of 0 to 100 with whole numbers only.
        nMinimum = 0
        nMaximum = 100
        nDecimalPlaces = 0
    End Sub

    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)

        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)

        ' The grid creates the editor from EditType, so this cast holds only while EditType
        ' returns DataGridViewNumericUpDownEditingControl.
        Dim ctl As DataGridViewNumericUpDownEditingControl = DirectCast(DataGridView.EditingControl, DataGridViewNumericUpDownEditingControl)

        Try
            ' Set on every edit so each cell's own range applies. NumericUpDown pulls the other
            ' bound along when the two cross and clamps its current Value, so any valid range ends
            ' exactly as given.
            ctl.Maximum = nMaximum
            ctl.Minimum = nMinimum
            ' Outside 0 to 99, NumericUpDown throws ArgumentOutOfRangeException and the Value line
            ' is skipped.
            ctl.DecimalPlaces = nDecimalPlaces

            ' Nothing, DBNull and values outside Minimum..Maximum throw. The catch sets the
            ' editor to this cell's value clamped to the range, or to Minimum if it is not a number.
            ctl.Value = CDec(Me.Value)
        Catch ex As Exception
            ctl.Value = ctl.Minimum
            Dim nValue As Decimal
            If Me.Value IsNot Nothing AndAlso Decimal.TryParse(Convert.ToString(Me.Value), nValue) Then
                ctl.Value = Math.Min(Math.Max(nValue, ctl.Minimum), ctl.Maximum)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Override the Clone method so that the Maximum, Minimum and DecimalPlaces properties are copied.
    ''' </summary>
    Public Overrides Function Clone() As Object
        ' The base Clone copies none of the three settings. Without these lines, rows added from
        ' the template would fall back to 0 to 100 with no decimals.
        Dim dataGridViewCell As DataGridViewNumericUpDownCell
        dataGridViewCell = TryCast(MyBase.Clone(), DataGridViewNumericUpDownCell)
        dataGridViewCell.DecimalPlaces = Me.nDecimalPlaces
        dataGridViewCell.Maximum = Me.nMaximum
        dataGridViewCell.Minimum = Me.nMinimum
        Return dataGridViewCell
    End Function

#Region " override properties "
    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            Return GetType(DataGridViewNumericUpDownEditingControl)
        End Get
    End Property


    Public Overrides ReadOnly Property ValueType() As System.Type
        Get
            Return GetType(Decimal)
        End Get
    End Property
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' A boxed Integer; CDec in InitializeEditingControl turns it into a Decimal.
            Return 0
        End Get
    End Property
#End Region

    Public Property Maximum() As Decimal
        Get
            Return nMaximum
        End Get
        Set(ByVal value As Decimal)
            ' Only stored, without checking against Minimum. The editor sees it on the next
            ' InitializeEditingControl.
            nMaximum = value
        End Set
    End Property

    Public Property Minimum() As Decimal
        Get
            Return nMinimum
        End Get
        Set(ByVal value As Decimal)
            nMinimum = value
        End Set
    End Property

    Public Property DecimalPlaces() As Integer
        Get
            Return nDecimalPlaces
        End Get
        Set(ByVal value As Integer)
            nDecimalPlaces = value
        End Set
    End Property


End Class

''' <summary>
''' NumericUpDown hosted by the grid for DataGridViewNumericUpDownCell.
''' </summary>
Class DataGridViewNumericUpDownEditingControl
    Inherits NumericUpDown
    Implements IDataGridViewEditingControl

#Region " DataGridViewNumericUpDownEditingControl: Properties "

    '' The parent DataGridView control hosting the numeric up down control.
    Private dataGridViewControl As DataGridView

    '' Whether the value of the hosted numeric up down control has changed.
    Private valueIsChanged As Boolean = False

    '' The index of the row containing the numeric up down control.
    Private rowIndexNum As Integer
#End Region

#Region " DataGridViewNumericUpDownEditingControl: Constructors "

    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region " DataGridViewNumericUpDownEditingControl: Overridden IDataGridViewEditingControl methods "

    ''' <summary>
    ''' IDataGridViewEditingControl: getter/setter for the cell editing control's formatted value.
    ''' </summary>
    ''' <value>Value.</value>
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' Decimal.ToString in the current culture, independent of DecimalPlaces: a value of
            ' 2.5 returns "2.5" even when two places are shown.
            Return Me.Value.ToString
        End Get
        Set(ByVal Value As Object)
            If TypeOf Value Is String Then
                ' A value outside Minimum..Maximum throws ArgumentOutOfRangeException here.
                Me.Value = CDec(Value)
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
        Return Me.Value.ToString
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

        ' Let the NumericUpDown handle the keys listed.
        Select Case key And Keys.KeyCode
            ' Up and Down step the value instead of moving to another row. All other keys, Tab and
            ' Enter included, go to the grid.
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

#End Region

    ''' <summary>
    ''' Handle value is changed. notify data grid view "the value is dirty now!".
    ''' </summary>
    Protected Overrides Sub OnValueChanged(ByVal eventargs As System.EventArgs)
        ' Notify the DataGridView that the contents of the cell
        ' have changed.
        Me.valueIsChanged = True
        ' EditingControlDataGridView must be set before the value changes. The grid then commits
        ' the value when the cell is left.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

    ''' <summary>
    ''' Shadow Maximum Property to hide it from the visual studio designer serialization
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Maximum() As Decimal
        Get
            ' Passes straight through; only the designer attribute differs from the base property.
            Return MyBase.Maximum
        End Get
        Set(ByVal value As Decimal)
            MyBase.Maximum = value
        End Set
    End Property

    ''' <summary>
    ''' Shadow Minimum Property to hide it from the visual studio designer serialization
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property Minimum() As Decimal
        Get
            Return MyBase.Minimum
        End Get
        Set(ByVal value As Decimal)
            MyBase.Minimum = value
        End Set
    End Property

    ''' <summary>
    ''' Shadow DecimalPlaces Property to hide it from the visual studio designer serialization
    ''' </summary>
    <System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows Property DecimalPlaces() As Integer
        Get
            Return MyBase.DecimalPlaces
        End Get
        Set(ByVal value As Integer)
            MyBase.DecimalPlaces = value
        End Set
    End Property

End Class
