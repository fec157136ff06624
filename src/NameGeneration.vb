' Builds random person records from word lists stored in the assembly's resources.
' GenerateData(sex) loads and splits the lists, then draws last name, first name by sex, birth
' name, street, a zip code with its matching city, two phone numbers, a house number and a birth
' date into an N_Generator. GenerateData(count) calls it once per row and copies the fields into a
' DataTable, drawing its own age, birth date and birth-name choice. At many steps the shared
' oRandom is replaced by a new Random seeded from a fresh Guid's hash code.
Imports System.Reflection
Imports System.Resources
Imports System.Data

''' <summary>
''' Name Generator Fummel Funktion
''' </summary>
''' <remarks>Bitte hier nicht mehr rum funkeln</remarks>
Public Structure N_Generator
    ''' <summary>
    ''' Plain text fields. In a New N_Generator all are Nothing, and Equals and GetHashCode treat
    ''' that as empty text.
    ''' </summary>
    Public sName As String
    Public sFirstName As String
    Public sBirthName As String
    ''' <summary>
    ''' Holds the text Date2ISODate returns for the drawn birth date.
    ''' </summary>
    Public sBirthdateIso As String
    Public sStreet As String
    Public sHouseNumber As String
    Public sZipCode As String
    Public sCity As String
    Public sPhone1 As String
    Public sPhone2 As String

    ''' <summary>
    ''' An obj of another type returns False before the CType.
    ''' Nothing is not an N_Generator and returns False. VB's = treats a Nothing field
    ''' and "" as equal.
    ''' </summary>
    Public Overrides Function Equals(obj As Object) As Boolean
        If Not TypeOf obj Is N_Generator Then Return False
        Dim other As N_Generator = CType(obj, N_Generator)
        If obj IsNot Nothing Then
            Return sName = other.sName AndAlso sFirstName = other.sFirstName AndAlso sBirthName = other.sBirthName AndAlso sBirthdateIso = other.sBirthdateIso AndAlso sStreet = other.sStreet AndAlso sHouseNumber = other.sHouseNumber AndAlso sZipCode = other.sZipCode AndAlso sCity = other.sCity AndAlso sPhone1 = other.sPhone1 AndAlso sPhone2 = other.sPhone2
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' A Nothing field hashes like "", as Equals treats both as equal, so a New
    ''' N_Generator with no fields set also hashes. Fields with equal text cancel in the XOR, e.g. sName
    ''' = sBirthName.
    ''' </summary>
    Public Overrides Function GetHashCode() As Integer
        Return If(sName, "").GetHashCode() Xor If(sFirstName, "").GetHashCode() Xor If(sBirthName, "").GetHashCode() Xor If(sBirthdateIso, "").GetHashCode() Xor If(sStreet, "").GetHashCode() Xor If(sHouseNumber, "").GetHashCode() Xor If(sZipCode, "").GetHashCode() Xor If(sCity, "").GetHashCode() Xor If(sPhone1, "").GetHashCode() Xor If(sPhone2, "").GetHashCode()
    End Function

    ''' <summary>
    ''' Boxes right and calls Equals, so the comparison is field by field, as there.
    ''' </summary>
    Public Shared Operator =(left As N_Generator, right As N_Generator) As Boolean
        Return left.Equals(right)
    End Operator

    Public Shared Operator <>(left As N_Generator, right As N_Generator) As Boolean
        ' Not binds more loosely than =, so this reads Not (left = right).
        Return Not left = right
    End Operator
End Structure
Public Class NameGenerator
    ''' <summary>
    ''' Seeded from a Guid's 32-bit hash code. Methods below replace it with newly seeded instances
    ''' between draws.
    ''' </summary>
    Private oRandom As Random
    Sub New()
        oRandom = New Random(Guid.NewGuid().GetHashCode())
    End Sub
    Public Function GenerateData(ByVal sSex As String) As N_Generator
        ' Read and split on every call, so GenerateData(count) repeats this for each row.
        Dim sResource As String = New ResourceManager("cynedex.Text", Me.GetType().Assembly).GetObject("NameGenerator").ToString()
        ' The resource text passes through Crypt.Base64DecodeBinary and Crypt.DecompressString and
        ' is cut at '|' into segments that are used below by fixed index.
        Dim names() As String = Crypt.DecompressString(Crypt.Base64DecodeBinary(sResource), False).Split("|"c)
        For i As Int32 = 0 To names.Length - 1
            ' Inside a segment, LF and vertical tab become '|' and CR is dropped, so a, CR, LF, b
            ' later splits into a and b. A blank line yields an empty entry that can be drawn like
            ' any other.
            names(i) = names(i).Replace(ControlChars.Lf, "|").Replace(ControlChars.VerticalTab, "|")
            names(i) = names(i).Replace(ControlChars.Cr, "")
        Next

        Dim lname() As String = names(2).Split("|"c) ' lastNames
        Dim mname() As String = names(0).Split("|"c) ' maleNames
        Dim wname() As String = names(1).Split("|"c) ' femaleNames
        Dim sname() As String = names(3).Split("|"c) ' streets
        Dim zip() As String = names(5).Split("|"c) ' zipCode
        Dim city() As String = names(4).Split("|"c) ' city

        Dim male As Boolean
        'Set random sex if "" or specific sex if m or w is submitted

        If sSex Is Nothing OrElse String.IsNullOrWhiteSpace(sSex) Then
            oRandom = New Random(Guid.NewGuid().GetHashCode())
            ' Next(0, 2) returns 0 or 1, giving an even chance of either sex.
            If oRandom.Next(0, 2) = 0 Then male = True Else male = False
        ElseIf sSex.Trim().ToLower() = "m" Then
            male = True
        Else
            ' Any other text, such as w or x, gives a female first name.
            male = False
        End If

        Dim generated As New N_Generator
        ' Uses whichever instance is current: the constructor's, the one seeded for the coin toss,
        ' or the last one seeded by an earlier call.
        generated.sName = lname(oRandom.Next(0, lname.Length))
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        If male Then generated.sFirstName = mname(oRandom.Next(0, mname.Length)) Else generated.sFirstName = wname(oRandom.Next(0, wname.Length))
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        ' Drawn separately from the same list as sName, so the two can match.
        generated.sBirthName = lname(oRandom.Next(0, lname.Length))
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        generated.sStreet = sname(oRandom.Next(0, sname.Length))
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        ' One index picks both zip and city. Segments 5 and 4 must list matching entries in the
        ' same order, and city needs at least as many entries as zip.
        Dim nZip As Int32 = oRandom.Next(0, zip.Length)
        generated.sZipCode = zip(nZip)
        generated.sCity = city(nZip)
        ' Format is 0, the zip, a space and five digits from 0 to 9. For example, zip 12345 can
        ' give 012345 40917.
        generated.sPhone1 = "0" & generated.sZipCode & " " & oRandom.Next(0, 10) & oRandom.Next(0, 10) & oRandom.Next(0, 10) & oRandom.Next(0, 10) & oRandom.Next(0, 10)
        generated.sPhone2 = "0" & generated.sZipCode & " " & oRandom.Next(0, 10) & oRandom.Next(0, 10) & oRandom.Next(0, 10) & oRandom.Next(0, 10) & oRandom.Next(0, 10)
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        ' The inner Next gives a bound from 1 to 99, and the outer draws below it. A bound of 10
        ' gives 1 to 9, and a bound of 1 gives 1 because Next returns minValue when both limits
        ' are equal. Results run from 1 to 98, weighted toward small numbers.
        Dim nHouseNumber As Int32 = oRandom.Next(1, oRandom.Next(1, 100))
        generated.sHouseNumber = nHouseNumber.ToString()
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        ' Draws 0 to 165. Values 101 to 165 fold onto 1 to 65, doubling their weight, and values
        ' above 70 drop by 0 to 64, so 90 - 30 gives 60. The result lies between 0 and 100.
        Dim nYearsOfBirth As Int32 = oRandom.Next(0, 166)
        If nYearsOfBirth > 100 Then nYearsOfBirth -= 100
        If nYearsOfBirth > 70 Then
            oRandom = New Random(Guid.NewGuid().GetHashCode())
            nYearsOfBirth -= oRandom.Next(0, 65)
        End If
        ' Only the year comes from the age; month and day are drawn next.
        Dim nYear As Int32 = DateTime.Now.AddYears(-nYearsOfBirth).Year
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        Dim nMonth As Int32 = oRandom.Next(1, 13)
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        Dim nDay As Int32
        ' Day ranges follow month lengths, with February checked against nYear, so the DateTime
        ' below always receives a valid date.
        Select Case nMonth
            Case 1, 3, 5, 7, 8, 10, 12
                nDay = oRandom.Next(1, 32)
            Case 2
                If DateTime.IsLeapYear(nYear) Then
                    nDay = oRandom.Next(1, 30)
                Else
                    nDay = oRandom.Next(1, 29)
                End If

            Case Else
                nDay = oRandom.Next(1, 31)
        End Select
        oRandom = New Random(Guid.NewGuid().GetHashCode())
        Dim oBirth As New DateTime(nYear, nMonth, nDay)
        ' An age of 0 with a month or day later this year gives a future date, which is then moved
        ' back 1 to 29 years.
        If oBirth >= DateTime.Now Then
            oRandom = New Random(Guid.NewGuid().GetHashCode())
            oBirth = oBirth.AddYears(oRandom.Next(1, 30) * -1)
        End If
        generated.sBirthdateIso = Date2ISODate(oBirth)
        Return generated
    End Function
    ''' <summary>
    ''' Returns a DataSet holding one table, NameGenerator, with nNumberOfGeneratedRows rows and ids
    ''' counting from 0. Zero or a negative count gives an empty table.
    ''' </summary>
    Public Function GenerateData(ByVal nNumberOfGeneratedRows As Int32) As DataSet
        Using oReturnSet As New DataSet()
            Using oTableSet As New DataTable("NameGenerator")
                ' Column order matters, because the rows below are filled by index 0 to 12 in this
                ' order.
                oTableSet.Columns.Add(New DataColumn("Id", Type.GetType("System.Int32")))
                oTableSet.Columns.Add(New DataColumn("Name", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("FirstName", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("BirthName", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("BirthDate", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("BirthDateIso", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("Sex", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("Street", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("HouseNumber", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("ZipCode", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("City", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("Phone_1", Type.GetType("System.String")))
                oTableSet.Columns.Add(New DataColumn("Phone_2", Type.GetType("System.String")))
                Dim sex As String
                If nNumberOfGeneratedRows > Int32.MaxValue Then nNumberOfGeneratedRows = Int32.MaxValue
                For i As Int32 = 0 To nNumberOfGeneratedRows - 1
                    oRandom = New Random(Guid.NewGuid().GetHashCode())
                    ' Sex is always set to m or w here, so GenerateData never takes its random
                    ' branch from this path, and the Sex column stores the same letter.
                    If oRandom.Next(0, 2) = 0 Then sex = "m" Else sex = "w"
                    Dim newData As N_Generator = GenerateData(sex)
                    Dim newDataRow As DataRow = oTableSet.NewRow()
                    newDataRow(0) = i
                    newDataRow(1) = newData.sName
                    newDataRow(2) = newData.sFirstName
                    oRandom = New Random(Guid.NewGuid().GetHashCode())
                    ' Age is drawn again with the same folding as in GenerateData. This row's
                    ' birth date and birth-name choice use this age, not the birth date inside
                    ' newData.
                    Dim nAge As Int32 = oRandom.Next(0, 166)
                    If nAge > 100 Then nAge -= 100
                    If nAge > 70 Then
                        oRandom = New Random(Guid.NewGuid().GetHashCode())
                        nAge -= oRandom.Next(0, 65)
                    End If
                    ' Only ages above 18 can keep a birth name: men in 5 of 100 draws, women in 15
                    ' of 25, which is 60%. Everyone else gets empty text.
                    If nAge > 18 Then
                        If sex = "m" Then
                            oRandom = New Random(Guid.NewGuid().GetHashCode())
                            If oRandom.Next(0, 100) < 5 Then
                                newDataRow(3) = newData.sBirthName
                            Else
                                newDataRow(3) = ""
                            End If
                        Else
                            oRandom = New Random(Guid.NewGuid().GetHashCode())
                            If oRandom.Next(0, 25) < 15 Then
                                newDataRow(3) = newData.sBirthName
                            Else
                                newDataRow(3) = ""
                            End If
                        End If
                    Else
                        newDataRow(3) = ""
                    End If
                    Dim nYear As Int32 = DateTime.Now.AddYears(-nAge).Year
                    oRandom = New Random(Guid.NewGuid().GetHashCode())
                    Dim nMonth As Int32 = oRandom.Next(1, 13)
                    oRandom = New Random(Guid.NewGuid().GetHashCode())
                    Dim nDay As Int32
                    Select Case nMonth
                        Case 1, 3, 5, 7, 8, 10, 12
                            nDay = oRandom.Next(1, 32)
                        Case 2
                            If DateTime.IsLeapYear(nYear) Then
                                nDay = oRandom.Next(1, 30)
                            Else
                                nDay = oRandom.Next(1, 29)
                            End If

                        Case Else
                            nDay = oRandom.Next(1, 31)
                    End Select
                    oRandom = New Random(Guid.NewGuid().GetHashCode())
                    Dim oBirth As New DateTime(nYear, nMonth, nDay)
                    If oBirth >= DateTime.Now Then
                        oRandom = New Random(Guid.NewGuid().GetHashCode())
                        oBirth = oBirth.AddYears(oRandom.Next(1, 30) * -1)
                    End If
                    ' ToShortDateString follows the current culture, while column 5 holds
                    ' Date2ISODate's text for the same date.
                    newDataRow(4) = oBirth.ToShortDateString()
                    newDataRow(5) = Date2ISODate(oBirth)
                    newDataRow(6) = sex
                    newDataRow(7) = newData.sStreet
                    newDataRow(8) = newData.sHouseNumber
                    newDataRow(9) = newData.sZipCode
                    newDataRow(10) = newData.sCity
                    newDataRow(11) = newData.sPhone1
                    newDataRow(12) = newData.sPhone2
                    oTableSet.Rows.Add(newDataRow)
                Next
                oReturnSet.Tables.Add(oTableSet)
                Return oReturnSet
            End Using
        End Using
    End Function
End Class
