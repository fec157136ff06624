''' <summary>
''' Small top-most progress window that Database (Backup, Restore, scripts) and the reports show
''' during long runs. The caller shows it, sets the value 0-100 and disposes it.
''' </summary>
Public Class ShowStat

    Public Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Sets the bar to nValue percent; values outside 0-100 are taken as the nearest limit.
    ''' </summary>
    Public Sub SetStatValue(ByVal nValue As Integer)
        pbStat.Value = Math.Max(pbStat.Minimum, Math.Min(pbStat.Maximum, nValue))
        If Me.Visible Then
            Me.Refresh()
            Application.DoEvents()
        End If
    End Sub

End Class
