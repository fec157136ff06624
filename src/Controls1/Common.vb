' Controls1: the custom control library that the designer files build their layouts from.
' The report engine finds these controls by their run-time type names ("Controls1.DataField", ...),
' so they live in the global namespace Controls1, not under the root namespace cynedex.
Namespace Global.Controls1

    Public Enum eValenceType
        None = 0
    End Enum

    Public Interface StandardInterface
        Enum eValence
            Laufend = 0
        End Enum
    End Interface

    Public Class OptionField
        Public Enum eValence
            Regular = 0
        End Enum
    End Class

    ''' <summary>Only the valence enum; the language texts are cynedex.Language.</summary>
    Public Class Language
        Public Enum ControlValence
            BL = 0
        End Enum
    End Class

    Public Class Translate
    End Class

    Friend Module ControlsShared
        Private oToolTip As ToolTip

        ''' <summary>Shows sText as the tool tip of oControl (one tool tip component for all controls).</summary>
        Friend Sub ShowToolTipText(ByVal oControl As Control, ByVal sText As String)
            If oToolTip Is Nothing Then oToolTip = New ToolTip
            oToolTip.SetToolTip(oControl, sText)
        End Sub

        Private oBlank As Bitmap

        ''' <summary>The blank placeholder picture that stands for the control pictures.</summary>
        Friend Function BlankPicture() As Bitmap
            If oBlank Is Nothing Then
                oBlank = New Bitmap(16, 16)
                Using g As Graphics = Graphics.FromImage(oBlank)
                    g.Clear(Color.Transparent)
                End Using
            End If
            Return oBlank
        End Function
    End Module

End Namespace
