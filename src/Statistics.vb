''' <summary>
''' Descriptive statistics over the raw values of one grid column (ReportExportDataStatistics).
''' Values are numbers or number texts (current culture, else invariant); empty values are
''' Nothing, DBNull or blank texts; all others are not evaluable. Set the options, then call
''' Calculate.
''' </summary>
Public Class Statistics

    ''' <summary>Leave zeros out.</summary>
    Public Property NoZeroValues As Boolean
    ''' <summary>Leave negative values out.</summary>
    Public Property NoNegativeValue As Boolean
    ''' <summary>Treat values that are no number as 0.</summary>
    Public Property NotEvaluableValues As Boolean
    ''' <summary>Treat empty values as 0.</summary>
    Public Property NotEmptyValues As Boolean

    ''' <summary>All values given.</summary>
    Public ReadOnly Property CountAll As Integer
    ''' <summary>Values that are 0.</summary>
    Public ReadOnly Property CountZero As Integer
    ''' <summary>Values below 0.</summary>
    Public ReadOnly Property CountNegative As Integer
    Public ReadOnly Property CountEmptyValues As Integer
    Public ReadOnly Property CountNotEvaluableValues As Integer
    ''' <summary>Values used by the statistic functions (after the options).</summary>
    Public ReadOnly Property Count As Integer
    ''' <summary>Different values among those used.</summary>
    Public ReadOnly Property CountSeparateValues As Integer
    ''' <summary>Value, count and percent of each different value used, smallest first.</summary>
    Public ReadOnly Property PercentageFrequency As DataTable

    Private lstUsed As New List(Of Double)

    Public Sub Calculate(ByVal oValues As List(Of Object))
        Dim dbValue As Double
        _CountAll = 0
        _CountZero = 0
        _CountNegative = 0
        _CountEmptyValues = 0
        _CountNotEvaluableValues = 0
        lstUsed = New List(Of Double)

        For Each oValue As Object In oValues
            _CountAll += 1
            If oValue Is Nothing OrElse TypeOf oValue Is DBNull OrElse String.IsNullOrWhiteSpace(oValue.ToString) Then
                _CountEmptyValues += 1
                If Not NotEmptyValues Then Continue For
                dbValue = 0
            ElseIf Not ToNumber(oValue, dbValue) Then
                _CountNotEvaluableValues += 1
                If Not NotEvaluableValues Then Continue For
                dbValue = 0
            ElseIf dbValue = 0 Then
                _CountZero += 1
            ElseIf dbValue < 0 Then
                _CountNegative += 1
            End If
            If NoZeroValues AndAlso dbValue = 0 Then Continue For
            If NoNegativeValue AndAlso dbValue < 0 Then Continue For
            lstUsed.Add(dbValue)
        Next
        lstUsed.Sort()
        _Count = lstUsed.Count

        _PercentageFrequency = New DataTable("PercentageFrequency")
        _PercentageFrequency.Columns.Add("Value", GetType(Double))
        _PercentageFrequency.Columns.Add("Count", GetType(Integer))
        _PercentageFrequency.Columns.Add("Percent", GetType(Double))
        For Each oGroup In lstUsed.GroupBy(Function(d) d)
            _PercentageFrequency.Rows.Add(oGroup.Key, oGroup.Count, oGroup.Count * 100.0 / lstUsed.Count)
        Next
        _CountSeparateValues = _PercentageFrequency.Rows.Count
    End Sub

    Private Shared Function ToNumber(ByVal oValue As Object, ByRef dbValue As Double) As Boolean
        If TypeOf oValue Is String Then
            Dim sValue As String = DirectCast(oValue, String).Trim
            Return Double.TryParse(sValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.CurrentCulture, dbValue) OrElse
                Double.TryParse(sValue, Globalization.NumberStyles.Float, Globalization.CultureInfo.InvariantCulture, dbValue)
        ElseIf TypeOf oValue Is IConvertible AndAlso Not TypeOf oValue Is Boolean AndAlso Not TypeOf oValue Is Date AndAlso Not TypeOf oValue Is Char Then
            Try
                dbValue = Convert.ToDouble(oValue)
                Return True
            Catch ex As FormatException
            End Try
        End If
        Return False
    End Function

    Public Function Sum() As Double
        Return lstUsed.Sum()
    End Function

    Public Function Mean() As Double
        If lstUsed.Count = 0 Then Return 0
        Return lstUsed.Average()
    End Function

    Public Function Median() As Double
        Dim nCount As Integer = lstUsed.Count
        If nCount = 0 Then Return 0
        If nCount Mod 2 = 1 Then Return lstUsed(nCount \ 2)
        Return (lstUsed(nCount \ 2 - 1) + lstUsed(nCount \ 2)) / 2
    End Function

    Public Function MinValue() As Double
        If lstUsed.Count = 0 Then Return 0
        Return lstUsed(0)
    End Function

    Public Function MaxValue() As Double
        If lstUsed.Count = 0 Then Return 0
        Return lstUsed(lstUsed.Count - 1)
    End Function

    ''' <summary>
    ''' Sample variance (divided by n - 1); 0 for fewer than two values.
    ''' </summary>
    Public Function Variance() As Double
        If lstUsed.Count < 2 Then Return 0
        Dim dbMean As Double = Mean()
        Return lstUsed.Sum(Function(d) (d - dbMean) * (d - dbMean)) / (lstUsed.Count - 1)
    End Function

    Public Function StandardDeviation() As Double
        Return Math.Sqrt(Variance())
    End Function

End Class
