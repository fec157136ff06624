' Controls1.DataField: the text field of the forms and reports, with a field type, a numeric
' range (MinValue..MaxValue) and a read-only state that greys the field (ReadOnlyField).
Namespace Global.Controls1

    ''' <summary>
    ''' Text box for form and report fields. Only ReadOnlyField, ReadOnlyColor and the
    ''' MinValue..MaxValue check in OnValidating act here; the other properties only hold settings.
    ''' </summary>
    Public Class DataField
        Inherits System.Windows.Forms.TextBox

        Public Enum eFieldType
            None = 0
            administrator
            Alphabetic
            AlphaNumeric
            AlphaNumericFeld
            Automatic
            [Char]
            Character
            CharField
            Common
            cString
            Data
            [Date]
            DateDayMonthFourYear
            Days
            [Decimal]
            [Default]
            DefaultDataField
            eFieldTypeNormal
            FIELD_TYPE_TEXT
            flexibel
            fString
            ftString
            Generic
            Int
            IntegerNumber
            IsNullable
            Memo
            Normal
            NotSet
            Null
            Num
            Number
            NumbersOnly
            Numeric
            OnlyText
            Rechts
            Sqlcode
            sString
            Standard
            [String]
            String_Data
            t_String
            Text
            TextBox
            TextField
            TextOnly
            vText
        End Enum

        Public Enum eFieldType2
            None = 0
            All
            ALLESLOWER
            AlphaNumeric
            Automatic
            Continuous
            Datainput
            DefaultFieldType
            FIELD_NONE
            FilterField
            flexibel
            FLOAT
            FT_normal
            ftNone
            ftSTANDARD
            Generic
            INT
            [Integer]
            IntegerNumber
            Memo
            MONEY
            NoField
            Normal
            NORMALS
            Num
            Number
            [Public]
            Standard
            StandardField
            Standart
            StarText
            [String]
            String_Type
            StringFieldType
            t_Standard
            Text
            TextBox
            TextField
            Time
            Undefined
            Unknown
            Valence
        End Enum

        Public Enum eValence
            Standard = 0
            Green
            NOCHANGE
            Normal
            Regular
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
        Public Property Valence As Integer
        Public Property DataFieldType As eFieldType
        Public Property FieldType As eFieldType2
        Public Property Mask As String
        Public Property SubMask As String
        Public Property Format As String
        Public Property AutoTime As Boolean
        Public Property ErrorProvider As Boolean
        Public Property PrimaryKey As Boolean
        Public Property PrimaryKeyIndex As Integer
        ''' <summary>Lower bound of a numeric entry; no range while MaxValue is not above MinValue.</summary>
        Public Property MinValue As Double
        ''' <summary>
        ''' Upper bound of a numeric entry. With both bounds left at 0, MaxValue is not above
        ''' MinValue, so no range check takes place.
        ''' </summary>
        Public Property MaxValue As Double

        ''' <summary>
        ''' Created only when the first validation runs with ErrorProvider on, and reused after
        ''' that.
        ''' </summary>
        Private oErrorProvider As System.Windows.Forms.ErrorProvider

        ''' <summary>The content of the field.</summary>
        Public Property Value As String
            Get
                Return Me.Text
            End Get
            Set(value As String)
                Me.Text = value
            End Set
        End Property

        ''' <summary>
        ''' True while the field is read-only through ReadOnlyField. It decides whether a
        ''' ReadOnlyColor change is applied right away.
        ''' </summary>
        Private bReadOnlyField As Boolean
        Private oReadOnlyColor As Color = Color.Empty
        ''' <summary>
        ''' BackColor saved when the field becomes read-only, so that it can be restored when
        ''' ReadOnlyField is cleared.
        ''' </summary>
        Private oEditBackColor As Color

        ''' <summary>Makes the field read-only and shows it in ReadOnlyColor (the control colour when that is empty).</summary>
        Public Property ReadOnlyField As Boolean
            Get
                Return bReadOnlyField
            End Get
            Set(value As Boolean)
                ' The colour is saved only on the change from editable to read-only. Setting True
                ' twice would otherwise save the grey read-only colour as the edit colour.
                If value AndAlso Not bReadOnlyField Then oEditBackColor = Me.BackColor
                bReadOnlyField = value
                Me.ReadOnly = value
                If value Then
                    ' An empty ReadOnlyColor falls back to the system control colour.
                    Me.BackColor = If(oReadOnlyColor.IsEmpty, SystemColors.Control, oReadOnlyColor)
                ElseIf Not oEditBackColor.IsEmpty Then
                    Me.BackColor = oEditBackColor
                End If
            End Set
        End Property

        Public Property ReadOnlyColor As Color
            Get
                Return oReadOnlyColor
            End Get
            Set(value As Color)
                oReadOnlyColor = value
                ' A new colour shows at once only while the field is read-only; otherwise it waits
                ' for the next ReadOnlyField = True.
                If bReadOnlyField Then Me.BackColor = If(value.IsEmpty, SystemColors.Control, value)
            End Set
        End Property

        ''' <summary>A number outside MinValue..MaxValue is set to the nearest bound (and marked when ErrorProvider is on).</summary>
        Protected Overrides Sub OnValidating(e As System.ComponentModel.CancelEventArgs)
            Dim nNumber As Double
            Dim sError As String = ""
            ' Text that does not parse as a number (empty text included) is not checked, and it
            ' leaves sError empty.
            If MaxValue > MinValue AndAlso Double.TryParse(Me.Text, nNumber) Then
                If nNumber < MinValue OrElse nNumber > MaxValue Then
                    ' Message shown next to the field is the allowed range. Example: with MinValue
                    ' 0 and MaxValue 100, it reads "0 - 100".
                    sError = MinValue.ToString & " - " & MaxValue.ToString
                    ' Out-of-range text is replaced by the bound it crossed. Example: 150 becomes
                    ' 100 and -5 becomes 0.
                    Me.Text = If(nNumber < MinValue, MinValue, MaxValue).ToString
                End If
            End If
            If ErrorProvider Then
                If oErrorProvider Is Nothing Then oErrorProvider = New System.Windows.Forms.ErrorProvider
                ' An empty sError clears a mark left by an earlier invalid entry, so the mark
                ' disappears once the value is back in range.
                oErrorProvider.SetError(Me, sError)
            End If
            ' Validation is never cancelled here. The field is corrected in place and focus can
            ' still leave it.
            MyBase.OnValidating(e)
        End Sub
    End Class

End Namespace
