' Tests of the helper classes: Crypt (strings, login hash, archives), IniFile, DateAndTime, Statistics, Functions.
Public Class HelpersTests

    ''' <summary>
    ''' Each call makes a folder under the system temp path, named with a fresh GUID in "N" form (32
    ''' hex digits, no hyphens), so tests never share files. Each caller deletes the folder
    ''' recursively in its Finally block.
    ''' </summary>
    Private Shared Function NewTempFolder() As String
        Dim sFolder As String = Path.Combine(Path.GetTempPath(), "cynedex_helpers_" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(sFolder)
        Return sFolder
    End Function

    <Fact>
    Public Sub CompressedStringComesBackWhole()
        ' Longer than the 4097-byte read buffer, with two-byte characters, so that one of them
        ' is cut by the buffer boundary.
        Dim sText As String = "Nickel(II)-sulfat 5 % Vas." & New String("ä"c, 5000)
        ' Default call: compressing and then decompressing with the flag False must give back
        ' every character, including those at the buffer edge.
        Assert.Equal(sText, Crypt.DecompressString(Crypt.CompressString(sText), False))
        ' The same round trip with the flag True on both sides. A string compressed with True is
        ' only read back with True.
        Assert.Equal(sText, Crypt.DecompressString(Crypt.CompressString(sText, True), True))
    End Sub

    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub DecryptedByteArrayIsThePlainTextAndAWrongPasswordFails(ByVal bZip As Boolean)
        ' The plain text holds "ü", which is two bytes in UTF-8, so the byte array is longer than
        ' the character count.
        Dim anPlain As Byte() = Text.Encoding.UTF8.GetBytes("Patient Müller")
        ' The password, salt "Salz", iteration count 10 and flags are passed identically to the
        ' decrypt calls below. The Theory runs this once with bZip False and once with True.
        Dim anCrypted As Byte() = Crypt.EncryptString(anPlain, "geheim", "", bZip, "Salz", 10, False)
        Assert.Equal(anPlain, Crypt.DecryptByteArray(anCrypted, "geheim", "", bZip, "Salz", 10, False))
        ' ThrowsAny also accepts subclasses of CryptographicException, so a wrong password may
        ' surface as any of them rather than as wrong plain text.
        Assert.ThrowsAny(Of Security.Cryptography.CryptographicException)(Function() Crypt.DecryptByteArray(anCrypted, "falsch", "", bZip, "Salz", 10, False))
    End Sub

    <Fact>
    Public Sub LoginHashIsRepeatedSha512()
        ' Pins GetSHA512HashHex to lowercase hex of a single SHA-512 of "abc": 128 characters, no
        ' separators.
        Assert.Equal("ddaf35a193617abacc417349ae20413112e6fa4e89a97ea20a9eeee64b55d39a2192992a274fc1a836ba3c23a3feebbd454d4423643ce80e2a9ac94fa54ca49f", Crypt.GetSHA512HashHex("abc"))
        ' WadCrypt hashes the UTF-8 bytes 1001 times and then once more into hex; the rounds
        ' overload must give the same.
        Dim anHash As Byte() = Text.Encoding.UTF8.GetBytes("Kennwort ä")
        ' 0 To 1000 is inclusive, so the loop hashes 1001 times, each round hashing the previous
        ' digest bytes.
        For n As Integer = 0 To 1000
            anHash = Crypt.GetSHA512Hash(anHash)
        Next
        ' The rounds overload given 1001 must equal the manual loop followed by one hex conversion
        ' of the final digest.
        Assert.Equal(Crypt.GetSHA512HashHex(anHash), Crypt.GetSHA512HashHex("Kennwort ä", 1001))
    End Sub

    <Theory>
    <InlineData("backup.zip", "")>
    <InlineData("backup.7z", "geheim")>
    Public Sub FolderArchiveRoundTrip(ByVal sArchive As String, ByVal sPassword As String)
        ' Runs twice: a zip with empty password and a 7z with "geheim", both from a folder with a
        ' subfolder and a binary file.
        Dim sRoot As String = NewTempFolder()
        Try
            Dim sSource As String = Path.Combine(sRoot, "data")
            Directory.CreateDirectory(Path.Combine(sSource, "sub"))
            File.WriteAllText(Path.Combine(sSource, "a.txt"), "Patient Müller")
            File.WriteAllBytes(Path.Combine(sSource, "sub", "b.bin"), New Byte() {0, 1, 2, 255})
            Dim sZip As String = Path.Combine(sRoot, sArchive)

            ' The same flag values are used for both archive kinds, so only the file name and
            ' password differ between the two runs.
            Assert.True(Crypt.CompressFiles(sSource, sZip, False, True, True, sPassword))
            Dim sTarget As String = Path.Combine(sRoot, "out")
            ' The target folder "out" does not exist beforehand; the test reads files from it and
            ' its "sub" folder right after, so the subfolder layout must come back.
            Assert.True(Crypt.DecompressFiles(sZip, sTarget, False, sPassword))

            Assert.Equal("Patient Müller", File.ReadAllText(Path.Combine(sTarget, "a.txt")))
            ' Bytes 0 and 255 check that the binary file is not altered by any text handling.
            Assert.Equal(New Byte() {0, 1, 2, 255}, File.ReadAllBytes(Path.Combine(sTarget, "sub", "b.bin")))
            If sPassword <> "" Then
                ' A wrong password is reported as False rather than an exception. It is checked
                ' only in the 7z run, since the zip run has no password.
                Assert.False(Crypt.DecompressFiles(sZip, Path.Combine(sRoot, "wrong"), False, "falsch"))
            End If
        Finally
            ' Runs even when an assertion fails, so the GUID folder never outlives the test.
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub EncryptedArchiveNeedsAPassword()
        Dim sRoot As String = NewTempFolder()
        Try
            File.WriteAllText(Path.Combine(sRoot, "a.txt"), "Patient Müller")
            Dim sArchive As String = Path.Combine(sRoot, "backup.7z")
            ' This overload takes a list of files instead of a folder, with the password as its
            ' last argument.
            Assert.True(Crypt.CompressFiles(New String() {Path.Combine(sRoot, "a.txt")}, sArchive, False, True, "geheim"))
            ' ZipNeedsPassword works on the archive bytes in memory, not on the path, and must
            ' detect the encrypted 7z.
            Assert.True(Crypt.ZipNeedsPassword(File.ReadAllBytes(sArchive), False))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub ArchiveEntryComesBackWholeInMemory()
        Dim sRoot As String = NewTempFolder()
        Try
            ' Several hundred KB that do not repeat: the entry comes back with exactly its bytes, and with nBytes only its first ones.
            Dim anData(299999) As Byte
            ' The fixed seed 46 makes the 300,000 bytes (indexes 0 to 299999) the same on every
            ' run. Random data barely compresses, so the archives stay large.
            Dim oRandom As New Random(46)
            oRandom.NextBytes(anData)
            File.WriteAllBytes(Path.Combine(sRoot, "befund.bin"), anData)
            Dim asFiles As String() = {Path.Combine(sRoot, "befund.bin")}
            Assert.True(Crypt.CompressFiles(asFiles, Path.Combine(sRoot, "befund.zip"), False))
            Assert.True(Crypt.CompressFiles(asFiles, Path.Combine(sRoot, "befund.7z"), False))
            ' A third archive, 7z with password "geheim", is built from the same file for the
            ' encrypted entry reads below.
            Assert.True(Crypt.CompressFiles(asFiles, Path.Combine(sRoot, "geheim.7z"), False, True, "geheim"))

            Dim anZip As Byte() = File.ReadAllBytes(Path.Combine(sRoot, "befund.zip"))
            Assert.Equal(anData, Crypt.DecompressZipEntry(anZip, "befund.bin"))
            ' With nBytes 100 only the first 100 bytes of the entry come back, compared against
            ' Take(100) of the source.
            Assert.Equal(anData.Take(100).ToArray, Crypt.DecompressZipEntry(anZip, "befund.bin", 100))
            Assert.Equal(anData, Crypt.DecompressSevenZipEntry(File.ReadAllBytes(Path.Combine(sRoot, "befund.7z")), "befund.bin"))
            Dim anSevenZip As Byte() = File.ReadAllBytes(Path.Combine(sRoot, "geheim.7z"))
            ' The encrypted 7z entry is read with its password and must match all 300,000 bytes.
            Assert.Equal(anData, Crypt.DecompressSevenZipEntry(anSevenZip, "befund.bin", "geheim"))
            Assert.Equal(anData.Take(100).ToArray, Crypt.DecompressSevenZipEntry(anSevenZip, "befund.bin", "geheim", 100))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub FolderZipReportsAFileItCannotRead()
        Dim sRoot As String = NewTempFolder()
        Try
            Dim sSource As String = Path.Combine(sRoot, "data")
            Directory.CreateDirectory(sSource)
            File.WriteAllText(Path.Combine(sSource, "a.txt"), "Patient Müller")
            ' Held open by another program.
            Using fsOpen As New FileStream(Path.Combine(sSource, "a.txt"), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
                ' FileShare.None on the open stream makes any read of a.txt fail while the Using
                ' block lasts. CompressFiles must then return False rather than throw.
                Assert.False(Crypt.CompressFiles(sSource, Path.Combine(sRoot, "backup.zip"), False, True, True, ""))
            End Using
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub ArchiveInTheFolderOfItsFilesKeepsTheFolder()
        Dim sRoot As String = NewTempFolder()
        Try
            File.WriteAllText(Path.Combine(sRoot, "a.txt"), "Patient Müller")
            File.WriteAllText(Path.Combine(sRoot, "b.txt"), "Befund")
            ' A zip name without folder puts the zip beside the files.
            Assert.True(Crypt.CompressFiles(New String() {Path.Combine(sRoot, "a.txt")}, "export.zip"))
            ' This overload removes the source file after archiving: a.txt is gone, b.txt is still
            ' there.
            Assert.False(File.Exists(Path.Combine(sRoot, "a.txt")))
            ' The entry list holds only a.txt, so neither the zip itself nor the untouched b.txt
            ' is packed, though both lie in the same folder.
            Assert.Equal(New List(Of String) From {"a.txt"}, Crypt.ZipEntries(File.ReadAllBytes(Path.Combine(sRoot, "export.zip")), "export.zip"))
            ' ArciveFiles to a tar in the same folder also removes its source file, while the
            ' folder, which holds the tar, stays.
            Assert.True(Crypt.ArciveFiles(New String() {Path.Combine(sRoot, "b.txt")}, "export.tar"))
            Assert.False(File.Exists(Path.Combine(sRoot, "b.txt")))
            Assert.True(File.Exists(Path.Combine(sRoot, "export.tar")))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub TarLandsAtTheGivenPath()
        Dim sRoot As String = NewTempFolder()
        Try
            Dim sSource As String = Path.Combine(sRoot, "data")
            Directory.CreateDirectory(sSource)
            File.WriteAllText(Path.Combine(sSource, "a.txt"), "Patient Müller")
            ' The "out" folder does not exist yet, so ArciveFiles has to create it before writing
            ' the tar.
            Dim sTar As String = Path.Combine(sRoot, "out", "backup.tar")
            Assert.True(Crypt.ArciveFiles(New String() {Path.Combine(sSource, "a.txt")}, sTar))
            Assert.True(File.Exists(sTar))
            ' The emptied source folder goes, as the tar lies outside it.
            Assert.False(Directory.Exists(sSource))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub FolderZipWithDeletionRemovesTheSources()
        Dim sRoot As String = NewTempFolder()
        Try
            Dim sData As String = Path.Combine(sRoot, "data")
            Directory.CreateDirectory(Path.Combine(sData, "sub"))
            File.WriteAllText(Path.Combine(sData, "sub", "c.txt"), "Labor")
            ' The zip lies inside the folder it packs: c.txt is removed but the zip stays.
            Assert.True(Crypt.CompressFiles(sData, Path.Combine(sData, "data.zip")))
            Assert.False(File.Exists(Path.Combine(sData, "sub", "c.txt")))
            Assert.True(File.Exists(Path.Combine(sData, "data.zip")))

            ' Moving the zip into "sub" as c.zip gives the second run a folder that holds only an
            ' archive.
            File.Move(Path.Combine(sData, "data.zip"), Path.Combine(sData, "sub", "c.zip"))
            Assert.True(Crypt.CompressFiles(sData, Path.Combine(sRoot, "data.zip")))
            ' Archiving into the root, outside the source, removes the whole data folder,
            ' including the subfolder and c.zip.
            Assert.False(Directory.Exists(sData))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub Bz2FileGoesIntoANewFolderAndFailuresKeepTheFiles()
        Dim sRoot As String = NewTempFolder()
        Try
            Dim sSource As String = Path.Combine(sRoot, "befund.txt")
            File.WriteAllText(sSource, "Patient Müller")
            Dim sZip As String = Path.Combine(sRoot, "neu", "befund.txt")
            ' "neu" does not exist; CompressFileBZ2 appends ".bz2" to the target name and creates
            ' the folder, which is why the next line reads sZip & ".bz2".
            Assert.True(Crypt.CompressFileBZ2(sSource, sZip))
            ' The target is given as befund.txt.bz2, yet the next line reads out/befund.txt, so
            ' the ".bz2" extension is dropped from the decompressed name.
            Assert.True(Crypt.DecompressFileBZ2(sZip & ".bz2", Path.Combine(sRoot, "out", "befund.txt.bz2")))
            Assert.Equal("Patient Müller", File.ReadAllText(Path.Combine(sRoot, "out", "befund.txt")))

            ' A missing source or an archive that is no BZip2 is reported, and nothing is deleted.
            Assert.False(Crypt.CompressFileBZ2(Path.Combine(sRoot, "fehlt.txt"), sZip))
            File.WriteAllText(sSource, "kein BZip2")
            ' This overload takes an array of archives plus a True flag. A file that is not BZip2
            ' makes it return False, and the next line shows the file is kept.
            Assert.False(Crypt.DecompressFileBZ2(New String() {sSource}, True))
            Assert.True(File.Exists(sSource))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub BaseDirectoryIsTheProgramFolder()
        ' Under Mono the process module is the mono binary, whose folder holds no program files.
        Assert.True(File.Exists(Path.Combine(Directorys.GetBaseDirectory(), "cynedex.exe")))
    End Sub

    <Fact>
    Public Sub IniFileWritesIntoAnExistingGroup()
        Dim sRoot As String = NewTempFolder()
        Try
            Dim oIni As New IniFile(Path.Combine(sRoot, "test.ini"))
            ' Before any write the file does not exist, and ReadIniFile returns Nothing.
            Assert.Null(oIni.ReadIniFile("FORMATSTRING", "EXPORT"))
            oIni.WriteIniFile("FORMATSTRING", "%N_%D", "EXPORT")
            oIni.WriteIniFile("FORMATSTRING_CHECKED", "1", "EXPORT")
            oIni.WriteIniFile("Server", "db1", "DATABASE")

            Assert.Equal("%N_%D", oIni.ReadIniFile("FORMATSTRING", "EXPORT"))
            ' Name and group are given in lowercase but were written in uppercase, so lookups
            ' ignore case.
            Assert.Equal("1", oIni.ReadIniFile("formatstring_checked", "export"))
            Assert.Equal("db1", oIni.ReadIniFile("Server", "DATABASE"))
            ' Once the file exists, a name present only in another group reads as "", not Nothing.
            Assert.Equal("", oIni.ReadIniFile("Server", "EXPORT"))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub IniFileWritesValuesWithoutGroup()
        Dim sRoot As String = NewTempFolder()
        Try
            Dim oIni As New IniFile(Path.Combine(sRoot, "test.ini"))
            oIni.WriteIniFile("Version", "3")
            oIni.WriteIniFile("Server", "db1", "DATABASE")
            ' This value without a group is written after the DATABASE group exists, yet it must
            ' still be read back without a group.
            oIni.WriteIniFile("Sprache", "de")

            Assert.Equal("3", oIni.ReadIniFile("Version"))
            Assert.Equal("de", oIni.ReadIniFile("Sprache"))
            Assert.Equal("db1", oIni.ReadIniFile("Server", "DATABASE"))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub IniFileRewritesANameAlreadyInTheFile()
        Dim sRoot As String = NewTempFolder()
        Try
            Dim oIni As New IniFile(Path.Combine(sRoot, "test.ini"))
            oIni.WriteIniFile("FORMATSTRING_CHECKED", "1", "EXPORT")
            oIni.WriteIniFile("FORMATSTRING", "%N_%D", "EXPORT")
            ' Rewriting FORMATSTRING must make the read return "%N", not the earlier "%N_%D", and
            ' the neighbouring FORMATSTRING_CHECKED keeps its value.
            oIni.WriteIniFile("FORMATSTRING", "%N", "EXPORT")
            oIni.WriteIniFile("Version", "3")
            oIni.WriteIniFile("Version", "4")

            Assert.Equal("%N", oIni.ReadIniFile("FORMATSTRING", "EXPORT"))
            Assert.Equal("1", oIni.ReadIniFile("FORMATSTRING_CHECKED", "EXPORT"))
            Assert.Equal("4", oIni.ReadIniFile("Version"))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub IniFileReadsANameWithoutEqualsSignAsEmpty()
        Dim sRoot As String = NewTempFolder()
        Try
            File.WriteAllText(Path.Combine(sRoot, "test.ini"), "[EXPORT]" & Environment.NewLine & "FORMATSTRING" & Environment.NewLine)
            Assert.Equal("", New IniFile(Path.Combine(sRoot, "test.ini")).ReadIniFile("FORMATSTRING", "EXPORT"))
        Finally
            Directory.Delete(sRoot, True)
        End Try
    End Sub

    <Fact>
    Public Sub DateConversionsFollowIsoAndTheTimeSentinel()
        Dim dtDate As New Date(2024, 2, 29, 13, 45, 10)
        Assert.Equal("2024-02-29", DateAndTime.Date2ISODate(dtDate))
        ' A year below 1000 is zero-padded to four digits.
        Assert.Equal("0987-01-02", DateAndTime.Date2ISODate(New Date(987, 1, 2)))
        Assert.Equal("2024-02-29", DateAndTime.String2ISODate(DateAndTime.ISODate2String("2024-02-29")))
        ' The time part of "2024-02-29 08:00" is dropped: String2Date gives midnight of that day.
        Assert.Equal(New Date(2024, 2, 29), DateAndTime.String2Date(DateAndTime.ISODate2String("2024-02-29 08:00")))
        Assert.Equal("", DateAndTime.String2ISODate("kein Datum"))

        ' The local string follows the current culture, so the time parsers below must accept
        ' whatever format the test machine uses.
        Dim sLocal As String = dtDate.ToString(Globalization.CultureInfo.CurrentCulture)
        Assert.Equal("13:45", DateAndTime.String2TimeString(sLocal))
        ' A date with no time part, or text that is not a date, gives the sentinel "99:99" rather
        ' than an empty string.
        Assert.Equal("99:99", DateAndTime.String2TimeString(dtDate.ToShortDateString))
        Assert.Equal("99:99", DateAndTime.String2TimeString("kein Datum"))
        Assert.Equal("2024-02-29", DateAndTime.String2ISODate(DateAndTime.String2DateString(sLocal, True)))
        ' LongTime2String keeps the seconds, unlike String2TimeString above.
        Assert.Equal("13:45:10", DateAndTime.LongTime2String(dtDate))

        Dim tDay As DateAndTime.DATE_STRUCTURE = DateAndTime.Date2DateStruct(New Date(2021, 1, 3))
        Assert.Equal(20210103, tDay.nDateId)
        ' 3 January 2021 is a Sunday that still belongs to ISO week 53 of 2020. The week number
        ' follows ISO even across the year boundary, while the quarter follows the calendar date.
        Assert.Equal(53, tDay.nCalendarWeek)
        ' Sunday is 7, so weekdays count from Monday as 1.
        Assert.Equal(7, tDay.nCalendarWeekday)
        Assert.Equal(1, tDay.nCalendarQuarter)
    End Sub

    <Fact>
    Public Sub StatisticsCountsAndFilters()
        ' Ten entries: six numbers (1, 2, 3, 6, 0, -4), three empty ("", Nothing, DBNull) and one
        ' unreadable ("abc"). Numbers may arrive as strings or as numeric types.
        Dim lstValues As New List(Of Object) From {"1", "2", 3.0, "6", 0, "-4", "", Nothing, "abc", DBNull.Value}
        Dim oStatistics As New Statistics
        oStatistics.Calculate(lstValues)
        Assert.Equal(10, oStatistics.CountAll)
        Assert.Equal(1, oStatistics.CountZero)
        Assert.Equal(1, oStatistics.CountNegative)
        Assert.Equal(3, oStatistics.CountEmptyValues)
        Assert.Equal(1, oStatistics.CountNotEvaluableValues)
        ' Count holds only the six numbers, so Sum is 1+2+3+6+0−4 = 8, and Median of the sorted
        ' -4,0,1,2,3,6 is (1+2)/2 = 1.5.
        Assert.Equal(6, oStatistics.Count)
        Assert.Equal(8.0, oStatistics.Sum())
        Assert.Equal(-4.0, oStatistics.MinValue())
        Assert.Equal(1.5, oStatistics.Median())

        oStatistics.NoZeroValues = True
        oStatistics.NoNegativeValue = True
        oStatistics.Calculate(lstValues)
        ' With zero and negative values filtered, 1, 2, 3 and 6 remain: mean 12/4 = 3, median
        ' (2+3)/2 = 2.5.
        Assert.Equal(4, oStatistics.Count)
        Assert.Equal(3.0, oStatistics.Mean())
        Assert.Equal(2.5, oStatistics.Median())
        ' Squared deviations from 3 are 4, 1, 0 and 9, summing to 14. Dividing by n−1 = 3 gives
        ' 14/3, so Variance is the sample variance.
        Assert.Equal(14.0 / 3.0, oStatistics.Variance(), 10)

        ' Empty and unreadable values count as 0 only when asked, and then the zero filter drops them.
        oStatistics.NoZeroValues = False
        ' The negative filter is still on, so -4 stays out. The three empty values and "abc"
        ' become 0, which with the real 0 gives nine values.
        oStatistics.NotEmptyValues = True
        oStatistics.NotEvaluableValues = True
        oStatistics.Calculate(lstValues)
        Assert.Equal(9, oStatistics.Count)
        Assert.Equal(5, oStatistics.CountSeparateValues)
        ' Row 0 of PercentageFrequency is the value 0, as the first column shows. Its columns are
        ' value, count (5) and percent: 5/9·100 ≈ 55.56.
        Dim oZeroRow As DataRow = oStatistics.PercentageFrequency.Rows(0)
        Assert.Equal(0.0, CDbl(oZeroRow(0)))
        Assert.Equal(5, CInt(oZeroRow(1)))
        Assert.Equal(500.0 / 9.0, CDbl(oZeroRow(2)), 10)
    End Sub

    <Fact>
    Public Sub OpenApplicationWithWindowStyleTriesTheNextRegisteredProgram()
        ' The file type's own command cannot start; the programs in its OpenWithProgids list can.
        Dim oRoot As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.ClassesRoot
        Try
            ' The extension's default value names a ProgID whose Open command points to a program
            ' that does not exist.
            oRoot.CreateSubKey(".cynedextest").SetValue("", "cynedextest.bad")
            oRoot.CreateSubKey("cynedextest.bad\shell\Open\command").SetValue("", """/nonexistent/cynedex"" ""%1""")
            For Each sProgId As String In {"cynedextest.good1", "cynedextest.good2"}
                ' Both ProgIDs go into OpenWithProgids as value names with empty data, so
                ' OpenApplication has later programs to try after the first one fails.
                oRoot.CreateSubKey(".cynedextest\OpenWithProgids").SetValue(sProgId, "")
                oRoot.CreateSubKey(sProgId & "\shell\Open\command").SetValue("", """/bin/true"" ""%1""")
            Next
            Assert.True(Functions.OpenApplication(Path.Combine(Path.GetTempPath(), "befund.cynedextest"), Diagnostics.ProcessWindowStyle.Normal))
        Finally
            For Each sKey As String In {".cynedextest", "cynedextest.bad", "cynedextest.good1", "cynedextest.good2"}
                ' With False, DeleteSubKeyTree does not throw when a key is absent, so cleanup
                ' works even if setup stopped partway.
                oRoot.DeleteSubKeyTree(sKey, False)
            Next
        End Try
    End Sub

    <Fact>
    Public Sub DecimalPlacesCountOneDigitAfterThePoint()
        ' A comma separator counts as the decimal point here: "0,5" has one place and "5" none.
        Assert.Equal(1, Functions.GetDecimalPlaces("0,5"))
        Assert.Equal(0, Functions.GetDecimalPlaces("5"))
    End Sub

End Class
