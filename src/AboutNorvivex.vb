''' <summary>
''' Über for NORVIVEX installations: the assembly data of About, under the NORVIVEX title.
''' </summary>
Public Class AboutNorvivex
    Inherits About

    ''' <param name="sLicense">licence text; shown when not blank</param>
    ''' <param name="bFlag">passed by the callers; the about box does not use it</param>
    ''' <param name="nStyle">style of the calling window (Language.ControlStyle)</param>
    Public Sub New(ByVal sLicense As String, ByVal bFlag As Boolean, ByVal nStyle As Integer)
        MyBase.New(sLicense, bFlag, nStyle)
        Me.Text &= " NORVIVEX"
        lbProduct.Text &= " NORVIVEX"
    End Sub

End Class
