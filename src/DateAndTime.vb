''' <summary>
''' Date and time conversions between Date values, ISO dates ("yyyy-MM-dd") and the local date and
''' time texts of the current culture. Imported project-wide, so the members are called unqualified
''' as well as with "DateAndTime.".
''' </summary>
Public NotInheritable Class DateAndTime

    ''' <summary>
    ''' One calendar day as written into tblReportDate (WadReportsBase.CreateDate).
    ''' </summary>
    Public Structure DATE_STRUCTURE
        Public nDateId As Integer
        Public sDateIso As String
        Public sDate As String
        Public nCalendarDay As Integer
        Public nCalendarDayOfYear As Integer
        Public nCalendarWeek As Integer
        Public nCalendarWeekday As Integer
        Public nCalendarMonth As Integer
        Public nCalendarYear As Integer
        Public nCalendarShortYear As Integer
        Public nCalendarHalfYear As Integer
        Public nCalendarQuarter As Integer
        Public sCalendarDay As String
        Public sCalendarDayOfYear As String
        Public sCalendarWeek As String
        Public sCalendarWeekday As String
        Public sCalendarMonth As String
        Public sCalendarMonthName As String
        Public sCalendarYear As String
        Public sCalendarShortYear As String
        Public sCalendarHalfYear As String
        Public sCalendarQuarterYear As String
    End Structure

    Public Shared Function GetDateTime() As DateTime
        Return DateTime.Now
    End Function

    Public Shared Function Date2ISODate(ByVal dtDate As Date) As String
        Return FillWithNulls(dtDate.Year.ToString, 4) & "-" & FillWithNulls(dtDate.Month.ToString, 2) & "-" & FillWithNulls(dtDate.Day.ToString, 2)
    End Function

    ''' <summary>
    ''' Local short date of the current culture.
    ''' </summary>
    Public Shared Function Date2String(ByVal dtDate As Date) As String
        Return dtDate.ToShortDateString
    End Function

    ''' <summary>
    ''' Hours and minutes ("HH:mm").
    ''' </summary>
    Public Shared Function Time2String(ByVal dtDate As Date) As String
        Return dtDate.ToString("HH:mm", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Hours, minutes and seconds ("HH:mm:ss").
    ''' </summary>
    Public Shared Function LongTime2String(ByVal dtDate As Date) As String
        Return dtDate.ToString("HH:mm:ss", Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Local date text (current culture) to a Date; a blank text gives the default Date. Throws like
    ''' CDate when the text is no date.
    ''' </summary>
    Public Shared Function String2Date(ByVal sDate As String) As Date
        If String.IsNullOrWhiteSpace(sDate) Then Return Nothing
        Return Date.Parse(sDate, Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' Date and time text (local or ISO) to a DateTime.
    ''' </summary>
    Public Shared Function StringToDateTime(ByVal sDateTime As String) As DateTime
        Return DateTime.Parse(sDateTime, Globalization.CultureInfo.CurrentCulture)
    End Function

    ''' <summary>
    ''' ISO date ("yyyy-MM-dd", a time after it is ignored) to the local short date.
    ''' </summary>
    Public Shared Function ISODate2String(ByVal sIsoDate As String) As String
        Dim sDate As String = sIsoDate.Trim
        If sDate.Length > 10 Then sDate = sDate.Substring(0, 10)
        Return Date.ParseExact(sDate, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture).ToShortDateString
    End Function

    ''' <summary>
    ''' Local date text to an ISO date; "" when the text is no date.
    ''' </summary>
    Public Shared Function String2ISODate(ByVal sDate As String) As String
        Dim dtDate As Date
        If Date.TryParse(sDate, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, dtDate) Then
            Return Date2ISODate(dtDate)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The date part of a date and time text: the local short date (bLocalDate) or the ISO date;
    ''' "" when the text is no date.
    ''' </summary>
    Public Shared Function String2DateString(ByVal sDateTime As String, ByVal bLocalDate As Boolean) As String
        Dim dtDate As Date
        If Date.TryParse(sDateTime, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, dtDate) Then
            If bLocalDate Then
                Return dtDate.ToShortDateString
            End If
            Return Date2ISODate(dtDate)
        End If
        Return ""
    End Function

    ''' <summary>
    ''' The time part of a date and time text as "HH:mm"; "99:99" when the text holds no time.
    ''' </summary>
    Public Shared Function String2TimeString(ByVal sDateTime As String) As String
        Dim dtDate As Date
        If sDateTime IsNot Nothing AndAlso sDateTime.Contains(":") AndAlso
            Date.TryParse(sDateTime, Globalization.CultureInfo.CurrentCulture, Globalization.DateTimeStyles.None, dtDate) Then
            Return Time2String(dtDate)
        End If
        Return "99:99"
    End Function

    Public Shared Function Date2DateStruct(ByVal dtDate As Date) As DATE_STRUCTURE
        Dim tDate As New DATE_STRUCTURE
        Dim oCulture As Globalization.CultureInfo = Globalization.CultureInfo.CurrentCulture

        tDate.nDateId = dtDate.Year * 10000 + dtDate.Month * 100 + dtDate.Day
        tDate.sDateIso = Date2ISODate(dtDate)
        tDate.sDate = Date2String(dtDate)
        tDate.nCalendarDay = dtDate.Day
        tDate.nCalendarDayOfYear = dtDate.DayOfYear
        tDate.nCalendarWeek = oCulture.Calendar.GetWeekOfYear(dtDate, Globalization.CalendarWeekRule.FirstFourDayWeek, DayOfWeek.Monday)
        tDate.nCalendarWeekday = If(dtDate.DayOfWeek = DayOfWeek.Sunday, 7, CInt(dtDate.DayOfWeek))
        tDate.nCalendarMonth = dtDate.Month
        tDate.nCalendarYear = dtDate.Year
        tDate.nCalendarShortYear = dtDate.Year Mod 100
        tDate.nCalendarHalfYear = If(dtDate.Month <= 6, 1, 2)
        tDate.nCalendarQuarter = (dtDate.Month - 1) \ 3 + 1
        tDate.sCalendarDay = FillWithNulls(tDate.nCalendarDay.ToString, 2)
        tDate.sCalendarDayOfYear = FillWithNulls(tDate.nCalendarDayOfYear.ToString, 3)
        tDate.sCalendarWeek = FillWithNulls(tDate.nCalendarWeek.ToString, 2)
        tDate.sCalendarWeekday = oCulture.DateTimeFormat.GetDayName(dtDate.DayOfWeek).Replace("'", "''")
        tDate.sCalendarMonth = FillWithNulls(tDate.nCalendarMonth.ToString, 2)
        tDate.sCalendarMonthName = oCulture.DateTimeFormat.GetMonthName(dtDate.Month).Replace("'", "''")
        tDate.sCalendarYear = tDate.nCalendarYear.ToString
        tDate.sCalendarShortYear = FillWithNulls(tDate.nCalendarShortYear.ToString, 2)
        tDate.sCalendarHalfYear = tDate.sCalendarYear & "-H" & tDate.nCalendarHalfYear.ToString
        tDate.sCalendarQuarterYear = tDate.sCalendarYear & "-Q" & tDate.nCalendarQuarter.ToString
        Return tDate
    End Function

End Class
