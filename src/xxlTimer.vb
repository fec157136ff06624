''' <summary>
''' High-resolution stopwatch (Stopwatch): Start and Stop add up the measured time, Restart sets
''' it to zero and starts again. The results may be read while it runs.
''' </summary>
Public Class xxlTimer

    Private ReadOnly oStopwatch As New Stopwatch

    Public Sub Start()
        oStopwatch.Start()
    End Sub

    Public Sub [Stop]()
        oStopwatch.Stop()
    End Sub

    Public Sub Restart()
        oStopwatch.Restart()
    End Sub

    Public Function TimerResultNanoseconds() As Long
        Return CLng(oStopwatch.ElapsedTicks * (1000000000.0 / Stopwatch.Frequency))
    End Function

    Public Function TimerResultMilliseconds() As Long
        Return oStopwatch.ElapsedMilliseconds
    End Function

    ''' <summary>
    ''' The time in the unit that fits (ns, µs, ms, s), without decimals, e.g. "250 ms".
    ''' </summary>
    Public Function TimerResultAuto() As String
        Return AutoText(0)
    End Function

    ''' <summary>
    ''' As TimerResultAuto with two decimals, e.g. "250.43 ms".
    ''' </summary>
    Public Function TimerResultAutoExtended2() As String
        Return AutoText(2)
    End Function

    ''' <summary>
    ''' As TimerResultAuto with three decimals, e.g. "250.431 ms".
    ''' </summary>
    Public Function TimerResultAutoExtended3() As String
        Return AutoText(3)
    End Function

    ''' <summary>
    ''' Hours, minutes and seconds, e.g. "01:02:03".
    ''' </summary>
    Public Function TimerResultTime() As String
        Return oStopwatch.Elapsed.ToString("hh\:mm\:ss")
    End Function

    ''' <summary>
    ''' Whole minutes and seconds, e.g. "62:03".
    ''' </summary>
    Public Function TimerResultTimeShort() As String
        Dim tElapsed As TimeSpan = oStopwatch.Elapsed
        Return Math.Floor(tElapsed.TotalMinutes).ToString & ":" & tElapsed.Seconds.ToString("00")
    End Function

    Private Function AutoText(ByVal nDecimals As Integer) As String
        Dim dbNanoseconds As Double = oStopwatch.ElapsedTicks * (1000000000.0 / Stopwatch.Frequency)
        Dim sFormat As String = "F" & nDecimals.ToString
        If dbNanoseconds < 1000.0 Then
            Return dbNanoseconds.ToString(sFormat) & " ns"
        ElseIf dbNanoseconds < 1000000.0 Then
            Return (dbNanoseconds / 1000.0).ToString(sFormat) & " µs"
        ElseIf dbNanoseconds < 1000000000.0 Then
            Return (dbNanoseconds / 1000000.0).ToString(sFormat) & " ms"
        End If
        Return (dbNanoseconds / 1000000000.0).ToString(sFormat) & " s"
    End Function

End Class
