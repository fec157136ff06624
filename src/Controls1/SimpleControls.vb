' Controls1: the plain controls of the library (design-time settings as properties).
Namespace Global.Controls1

    ''' <summary>
    ''' Of its members, only Heading changes the control; the others only store their values.
    ''' </summary>
    Public Class Label
        Inherits System.Windows.Forms.Label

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

        ''' <summary>A heading label: shown bold here, printed with the heading font by the report engine.</summary>
        Private bHeading As Boolean
        Public Property Heading As Boolean
            Get
                Return bHeading
            End Get
            Set(value As Boolean)
                ' Skipping an unchanged value avoids building a new Font on every assignment.
                If value = bHeading Then Return
                bHeading = value
                ' New Font(Me.Font, style) keeps family and size and changes only the style. For
                ' example, an Italic font becomes Italic Or Bold with Heading True, and False
                ' removes Bold and leaves Italic. A font that was bold before Heading was set
                ' loses bold when Heading returns to False.
                Me.Font = New Font(Me.Font, If(value, Me.Font.Style Or FontStyle.Bold, Me.Font.Style And Not FontStyle.Bold))
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Only ToolTipText does more than store its value.
    ''' </summary>
    Public Class CheckBox
        Inherits System.Windows.Forms.CheckBox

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
                ' The value is stored first and then handed with the box to ShowToolTipText, so
                ' the getter returns the last text set.
                ShowToolTipText(Me, value)
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same stored settings and tooltip handling as CheckBox, plus Valence and GroupName, which are
    ''' only stored.
    ''' </summary>
    Public Class RadioButton
        Inherits System.Windows.Forms.RadioButton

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
                ShowToolTipText(Me, value)
            End Set
        End Property

        ''' <summary>
        ''' Each enum here has only Standard = 0; Valence is an Integer and does not use them.
        ''' </summary>
        Public Enum eValence
            Standard = 0
        End Enum
        Public Enum eButtonValence
            Standard = 0
        End Enum
        ''' <summary>
        ''' Any integer is stored as given.
        ''' </summary>
        Public Property Valence As Integer
        ''' <summary>The name under which the report engine groups the option buttons.</summary>
        Public Property GroupName As String
    End Class

    ''' <summary>
    ''' Besides the stored settings, the only behaviour added is the edit-text override below.
    ''' </summary>
    Public Class NumericUpDown
        Inherits System.Windows.Forms.NumericUpDown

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

        Public Enum eType
            int = 0
        End Enum
        Public Property LanguageBox As Boolean
        ''' <summary>
        ''' These auto-properties hold what is assigned and read nothing from the edit box.
        ''' </summary>
        Public Property SelectedText As String
        Public Property SelectionStart As Integer
        Public Property SelectionLength As Integer

        ' Mono leaves ChangingText set when the text written here is the one already shown; the next
        ' typed text then counts as the control's own, is not marked UserEdit and Value ignores it.
        Protected Overrides Sub UpdateEditText()
            ' The base writes the text and sets ChangingText while doing so.
            MyBase.UpdateEditText()
            ' Must follow the base call, which is where the flag gets set; clearing it earlier
            ' would be undone.
            ChangingText = False
        End Sub
    End Class

    ''' <summary>
    ''' Only stores design-time settings; none of them changes the tab control.
    ''' </summary>
    Public Class TabControl
        Inherits System.Windows.Forms.TabControl

        Public Property Code As String
        Public Property Editable As Boolean
        Public Property ReducedEditable As Boolean
        Public Property TextOnlyEditable As Boolean
        Public Property Mark As Boolean
        Public Property FitToGrid As Boolean
        Public Property FitToGridSize As Point
        Public Property FixLanguage As Boolean
    End Class

    ''' <summary>
    ''' Stores settings only, GroupByGrid included; no grouping is done in this class.
    ''' </summary>
    Public Class DataGridView
        Inherits System.Windows.Forms.DataGridView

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
        Public Property GroupByGrid As Boolean
    End Class

    ''' <summary>
    ''' PrimaryKey and the other settings are only stored.
    ''' </summary>
    Public Class MaskedTextBox
        Inherits System.Windows.Forms.MaskedTextBox

        Public Property Code As String
        Public Property OldName As String
        Public Property Editable As Boolean
        Public Property PrimaryKey As Boolean
    End Class

    ''' <summary>
    ''' Editable is stored and not used by the panel itself.
    ''' </summary>
    Public Class Panel
        Inherits System.Windows.Forms.Panel

        Public Property Editable As Boolean
    End Class

    ''' <summary>
    ''' A picture box carrying two stored flags; neither changes how it draws.
    ''' </summary>
    Public Class ImageBoxSelect
        Inherits System.Windows.Forms.PictureBox

        Public Property Inverse As Boolean
        Public Property SelectRectangle As Boolean
    End Class

End Namespace
