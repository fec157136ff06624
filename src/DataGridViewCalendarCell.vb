Option Explicit On
Option Strict On

Imports System
Imports System.Globalization
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Drawing

''' <summary>
''' Text-box cell whose value is a DateTime and whose editor is DataGridViewCalendarEditingControl.
''' The display format lives in the cell's Style.Format and is also handed to the picker as its
''' CustomFormat.
''' </summary>
Public Class DataGridViewCalendarCell
    Inherits DataGridViewTextBoxCell

#Region " DataGridViewCalendarCell: Properties "

    ''' <summary>
    ''' Read only by InitializeEditingControl: the two flags choose which FormatString overload
    ''' runs, and the dates reach the picker only through that overload.
    ''' </summary>
    Dim dtMinDate As DateTime
    Dim dtMaxDate As DateTime
    Dim bMinDate As Boolean
    Dim bMaxDate As Boolean

#End Region

#Region " DataGridViewCalendarCell: Constructors "

    Public Sub New()
    End Sub

    ''' <summary>
    ''' Sets the format for the associated column added after this constructor is called.
    ''' </summary>
    ''' <param name="sFormat">Format to apply to the calendar control.</param>
    Public Sub New(ByVal sFormat As String)
        ' Kept in the cell style so the grid's display formatting and the picker's CustomFormat
        ' share one string.
        Me.Style.Format = sFormat
    End Sub

    ''' <summary>
    ''' Sets the format and Minimum date for the associated column added after this constructor is called.
    ''' </summary>
    ''' <param name="sFormat">Format to apply to the calendar control.</param>
    ''' <param name="dtMinDate">Minimum date that can be selected.</param>
    Public Sub New(ByVal sFormat As String, ByVal dtMinDate As DateTime)
        Me.Style.Format = sFormat

    End Sub

    ''' <summary>
    ''' Sets the format, Minimum date, and Maximum date for the associated column added after this constructor is called.
    ''' </summary>
    ''' <param name="sFormat">Format to apply to the calendar control. It should be same as CustomFormat of DatetimePicker</param>
    ''' <param name="dtMinDate">Minimum date that can be selected.</param>
    ''' <param name="dtMaxDate">Maximum date that can be selected.</param>
    Public Sub New(ByVal sFormat As String, ByVal dtMinDate As DateTime, ByVal dtMaxDate As DateTime)
        Me.Style.Format = sFormat

    End Sub


#End Region

#Region " DataGridViewCalendarCell: Overridden methods "


    ''' <summary>
    ''' Per cell initialization.
    ''' </summary>
    ''' <param name="rowIndex">The index of the row in the grid that is to be initialized.</param>
    ''' <param name="initialFormattedValue">The cell value formatted for display.</param>
    ''' <param name="dataGridViewCellStyle">The dataGridViewCellStyle to be applied for the cell.</param>
    Public Overrides Sub InitializeEditingControl(ByVal rowIndex As Integer, ByVal initialFormattedValue As Object, ByVal dataGridViewCellStyle As DataGridViewCellStyle)
        MyBase.InitializeEditingControl(rowIndex, initialFormattedValue, dataGridViewCellStyle)
        ' The grid builds its editing control from EditType, so this DirectCast holds only while
        ' EditType returns DataGridViewCalendarEditingControl.
        Dim ctl As DataGridViewCalendarEditingControl = DirectCast(DataGridView.EditingControl, DataGridViewCalendarEditingControl)

        ' Set the property of the CalendarEditingControl. It should be same as CustomFormat of DateTimePicker
        If (Not bMaxDate) AndAlso (Not bMinDate) Then
            ctl.FormatString(Me.Style.Format)
        ElseIf Not bMaxDate Then
            ctl.FormatString(Me.Style.Format, Me.dtMinDate)
        Else
            ctl.FormatString(Me.Style.Format, If(bMinDate, Me.dtMinDate, DateTimePicker.MinimumDateTime), Me.dtMaxDate)
        End If

        ' CType fails for Nothing, DBNull or a non-date value, and the picker rejects dates
        ' outside MinDate..MaxDate. Either way the picker starts from the current date, kept
        ' inside its MinDate..MaxDate range.
        Try
            ctl.Value = CType(Me.Value, DateTime)
        Catch ex As Exception
            Dim dtStart As DateTime = DateTime.Now
            If dtStart < ctl.MinDate Then dtStart = ctl.MinDate
            If dtStart > ctl.MaxDate Then dtStart = ctl.MaxDate
            ctl.Value = dtStart
        End Try

    End Sub

    ''' <summary>
    ''' The type of the hosted editing control.
    ''' </summary>
    ''' <value>The type of the hosted editing control.</value>
    Public Overrides ReadOnly Property EditType() As System.Type
        Get
            ' Must name the type that InitializeEditingControl casts to.
            Return GetType(DataGridViewCalendarEditingControl)
        End Get
    End Property

    ''' <summary>
    ''' Inherited. Returns the type of the cell's underlying value. 
    ''' </summary>
    Public Overrides ReadOnly Property ValueType() As Type
        Get
            ' The grid converts the editor's formatted string back to this type when the edit is
            ' committed.
            Return GetType(System.DateTime)
        End Get
    End Property

    ''' <summary>
    ''' Sets the default value used when adding a row by user or to a collection.
    ''' </summary>
    Public Overrides ReadOnly Property DefaultNewRowValue() As Object
        Get
            ' Includes the time of day, which shows only if Format contains time parts.
            Return DateTime.Now
        End Get
    End Property

#End Region

#Region " DataGridViewCalendarCell: Custom Properties "

    ''' <summary>
    ''' Sets or gets the format for the control. 
    ''' Note that in most cases it should be same as CustomFormat of DateTimePicker for EditingControl
    ''' </summary>
    ''' <value>Formatting string.</value>
    Public Property Format() As String
        Get
            Return Style.Format
        End Get
        Set(ByVal Value As String)
            Style.Format = Value
        End Set
    End Property

    ''' <summary>
    ''' Sets or gets the Minimum date for the calendar.
    ''' </summary>
    ''' <value>Minimum date.</value>
    Public Property MinDate() As DateTime
        Get
            Return dtMinDate
        End Get
        Set(ByVal Value As DateTime)
            ' Stored and flagged. The picker sees the new bound on the next InitializeEditingControl, and
            ' only through the overload the flags select.
            dtMinDate = Value
            bMinDate = True
        End Set
    End Property

    ''' <summary>
    ''' Sets or gets the Maximum date for the calendar.
    ''' </summary>
    ''' <value>Maximum date.</value>
    Public Property MaxDate() As DateTime
        Get
            Return dtMaxDate
        End Get
        Set(ByVal Value As DateTime)
            dtMaxDate = Value
            bMaxDate = True
        End Set
    End Property

#End Region

End Class

''' <summary>
''' DateTimePicker hosted by the grid for DataGridViewCalendarCell. It tracks the owning grid, the
''' row and the dirty state for the IDataGridViewEditingControl contract.
''' </summary>
Class DataGridViewCalendarEditingControl
    Inherits DateTimePicker
    Implements IDataGridViewEditingControl '' The hosted calendar control.
    Private dataGridViewControl As DataGridView  '' The parent DataGridView control hosting the calendar control.
    Private valueIsChanged As Boolean = False    '' Whether the value of the hosted calender control has changed.
    Private rowIndexNum As Integer               '' The index of the row containing the calendar control.

#Region " DataGridViewCalendarEditingControl: Constructors "

    Public Sub New()
        MyBase.New()
        ' CustomFormat is used only when Format is Custom. This pattern applies until FormatString
        ' replaces it.
        Me.Format = DateTimePickerFormat.Custom
        Me.CustomFormat = "dd.MM.yyyy"
        ' Fills the editing panel, which the grid sizes to the cell.
        Me.Dock = DockStyle.Fill
    End Sub

    ''' <summary>
    ''' Each overload resets Format to Custom because CustomFormat is otherwise ignored.
    ''' </summary>
    Public Sub FormatString(ByVal sFormat As String)
        Me.Format = DateTimePickerFormat.Custom
        Me.CustomFormat = sFormat
        Me.Dock = DockStyle.Fill
    End Sub

    Public Sub FormatString(ByVal sFormat As String, ByVal dtMinDate As DateTime)
        Me.Format = DateTimePickerFormat.Custom
        Me.CustomFormat = sFormat
        Me.Dock = DockStyle.Fill
        Me.MinDate = dtMinDate
    End Sub

    Public Sub FormatString(ByVal sFormat As String, ByVal dtMinDate As DateTime, ByVal dtMaxDate As DateTime)
        Me.Format = DateTimePickerFormat.Custom
        Me.CustomFormat = sFormat
        Me.Dock = DockStyle.Fill
        ' Each bound is checked against the other bound the picker currently holds. A MinDate
        ' above the current MaxDate therefore throws here, before MaxDate is updated.
        Me.MinDate = dtMinDate
        Me.MaxDate = dtMaxDate
    End Sub

#End Region

#Region " DataGridViewCalendarEditingControl: Overridden IDataGridViewEditingControl methods "

    ''' <summary>
    ''' IDataGridViewEditingControl: getter/setter for the cell editing control's formatted value.
    ''' </summary>
    ''' <value>Value.</value>
    Public Property EditingControlFormattedValue() As Object Implements IDataGridViewEditingControl.EditingControlFormattedValue
        Get
            ' Uses the current culture's general date and time pattern, not CustomFormat, and
            ' keeps the time of day.
            Return Me.Value.ToString(CultureInfo.CurrentCulture)
        End Get
        Set(ByVal Value As Object)
            ' Only strings are taken. DateTime.Parse uses the current culture and throws
            ' FormatException on text it cannot read.
            If TypeOf Value Is String Then
                Me.Value = DateTime.Parse(CType(Value, String))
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
        Return Me.Value.ToString(CultureInfo.CurrentCulture)

    End Function

    ''' <summary>
    ''' IDataGridViewEditingControl: initializes the appearance of the control.
    ''' </summary>
    ''' <param name="dataGridViewCellStyle">Style (Font, ForeColor, BackColor).</param>
    Public Sub ApplyCellStyleToEditingControl( _
    ByVal dataGridViewCellStyle As DataGridViewCellStyle) _
    Implements IDataGridViewEditingControl.ApplyCellStyleToEditingControl
        Me.Font = dataGridViewCellStyle.Font
        ' DateTimePicker does not use text colours for its edit area, so the cell colours go to
        ' the drop-down calendar instead.
        Me.CalendarForeColor = dataGridViewCellStyle.ForeColor
        Me.CalendarMonthBackground = dataGridViewCellStyle.BackColor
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

        ' Let the DateTimePicker handle the keys listed.
        Select Case key And Keys.KeyCode
            ' Masking with KeyCode drops Shift, Ctrl and Alt, so Shift+Left is kept too. These
            ' keys move between and change date parts inside the picker; every other key, Tab and
            ' Enter included, goes to the grid.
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
        ' Tells the grid an edit is pending so it commits the value when the cell is left.
        ' EditingControlDataGridView must already be set whenever the value changes.
        Me.EditingControlDataGridView.NotifyCurrentCellDirty(True)
        MyBase.OnValueChanged(eventargs)
    End Sub

End Class
