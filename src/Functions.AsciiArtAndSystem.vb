' Gathers shared helpers on the Functions class: bit-field splitting of integers through an
' overlaid structure, two bitmap-to-text renderers, colour and size formatting, and Windows
' registry and performance-counter lookups. The performance-counter part runs as a chain:
' InitPerformanceCounter asks GetPerformanceCounterLanguage for a Perflib language subkey,
' translates English names through the two GetPerformanceCounterName overloads, and probes the
' counter with NextValue before falling back to the English names. SetDefaultBrowser relies on the
' private recursive CopyRegistryEnties to clone machine-wide browser keys into the current user's
' hive. Many of the registry helpers swallow exceptions and return an empty string, False or an
' empty list instead.
Imports Microsoft.Win32.Registry
Imports Microsoft.Win32
Imports System.Collections.Generic
Imports System.Diagnostics
Imports System.Drawing
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Windows.Forms

Imports System.Globalization

Imports System.Drawing.Imaging
Imports System.Security.Principal
Imports System.Management

Partial Class Functions


    Public Enum eCompilerType
        VisualBasic = 0
        CSharp = 1
    End Enum


    ''' <summary>
    ''' Explicit layout places every field at a byte offset inside the same eight bytes, so writing
    ''' one view and reading another reinterprets the bits without arithmetic; on a little-endian
    ''' machine offset 0 holds the least significant byte, so Byte0, Short0 and Integer0 are the low
    ''' parts of Long0.
    ''' </summary>
    <StructLayout(LayoutKind.Explicit)> _
Public Structure HiLoCalc
        <FieldOffset(0)> _
        Public Long0 As Long
        ' Integer0 = Long0.0 - 4 = Byte 0-3
        ' Integer1 = Long0.4 - 8 = Byte 4-7
        <FieldOffset(0)> _
        Public Integer0 As Integer
        <FieldOffset(4)> _
        Public Integer1 As Integer
        ' Short0 = Long0.0 - 2 = Byte 0-1
        ' Short1 = Long0.2 - 4 = Byte 2-3
        ' Short2 = Long0.4 - 6 = Byte 4-5
        ' Short3 = Long0.6 - 8 = Byte 6-7
        <FieldOffset(0)> _
        Public Short0 As Short
        <FieldOffset(2)> _
        Public Short1 As Short
        <FieldOffset(4)> _
        Public Short2 As Short
        <FieldOffset(6)> _
        Public Short3 As Short
        ' Byte0 = Long0.0 -1 = Byte 0
        ' Byte1 = Long0.1 -2 = Byte 1 
        ' Byte2 = Long0.2 -3 = Byte 2
        ' Byte3 = Long0.3 -4 = Byte 3
        ' Byte4 = Long0.4 -5 = Byte 4
        ' Byte5 = Long0.5 -6 = Byte 5
        ' Byte6 = Long0.6 -7 = Byte 6
        ' Byte7 = Long0.7 -8 = Byte 7
        <FieldOffset(0)> _
        Public Byte0 As Byte
        <FieldOffset(1)> _
        Public Byte1 As Byte
        <FieldOffset(2)> _
        Public Byte2 As Byte
        <FieldOffset(3)> _
        Public Byte3 As Byte
        <FieldOffset(4)> _
        Public Byte4 As Byte
        <FieldOffset(5)> _
        Public Byte5 As Byte
        <FieldOffset(6)> _
        Public Byte6 As Byte
        <FieldOffset(7)> _
        Public Byte7 As Byte

        ''' <summary>
        ''' Each split function writes the whole Long0 before reading one overlaid view, so earlier
        ''' contents never leak into the result. Example: LoByte(&amp;H1234) stores the value and
        ''' returns Byte0 = &amp;H34, while HiByte on the same value returns Byte1 = &amp;H12.
        ''' </summary>
        Function LoByte(ByVal Value As Long) As Byte
            Me.Long0 = Value
            Return Me.Byte0
        End Function

        Function HiByte(ByVal Value As Long) As Byte
            Me.Long0 = Value
            Return Me.Byte1
        End Function

        Function LoWord(ByVal Value As Long) As Short
            Me.Long0 = Value
            Return Me.Short0
        End Function

        ''' <summary>
        ''' HiWord returns bits 16 to 31, not the top 16 bits of the 64-bit value:
        ''' HiWord(&amp;H12345678) gives Short1 = &amp;H1234, and a value above &amp;HFFFFFFFF still
        ''' yields only those middle bits.
        ''' </summary>
        Function HiWord(ByVal Value As Long) As Short
            Me.Long0 = Value
            Return Me.Short1
        End Function


        Function LoInt32(ByVal Value As Long) As Integer
            Me.Long0 = Value
            Return Me.Integer0
        End Function

        Function HiInt32(ByVal Value As Long) As Integer
            Me.Long0 = Value
            Return Me.Integer1
        End Function

        ''' <summary>
        ''' The Make functions write only the parts they combine and read the view that spans
        ''' exactly those parts, so bytes left from earlier calls do not affect the result.
        ''' MakeShort(&amp;H34, &amp;H12) sets Byte0 and Byte1 and returns Short0 = &amp;H1234; a
        ''' high byte of &amp;H80 or more yields a negative Short.
        ''' </summary>
        Function MakeShort(ByVal LoByte As Byte, ByVal HiByte As Byte) As Short
            Me.Byte0 = LoByte
            Me.Byte1 = HiByte
            Return Me.Short0
        End Function

        Function MakeInt32(ByVal LoWord As Short, ByVal HiWord As Short) As Integer
            Me.Short0 = LoWord
            Me.Short1 = HiWord
            Return Me.Integer0
        End Function

        Function MakeLong(ByVal LoInt32 As Integer, ByVal HiInt32 As Integer) As Long
            Me.Integer0 = LoInt32
            Me.Integer1 = HiInt32
            Return Me.Long0
        End Function

    End Structure



    ''' <summary>
    ''' Bitmap2Ascii maps each member to its own character string whose first character is used for
    ''' brightness 0 unless inversion is requested; in the PalASCII members the number equals that
    ''' string's length, e.g. PalASCII16 uses 16 characters.
    ''' </summary>
    Public Enum AsciiPalette
        PalASCII2
        PalASCII4
        PalASCII6
        PalASCII8
        PalASCII16
        PalASCII24
        PalASCII32
        PalASCII64
        PalNumbers
        PalShade
        PalBW
    End Enum


    ''' <summary>
    ''' Renders an image as text by greying it in place, then averaging brightness over sampling
    ''' boxes placed every 5 pixels across and every 10 down and picking one of 16 glyphs. The
    ''' caller's bitmap is drawn over and then disposed here, so it must not be used afterwards.
    ''' </summary>
    Public Shared Function Bitmap2Ascii2(ByVal picBitmap As Bitmap) As String
        Dim averageBrightness As Integer


        Dim sb As StringBuilder = New StringBuilder
        Dim rect As New Rectangle(0, 0, picBitmap.Width, picBitmap.Height)
        ' Every output channel takes a third of R, G and B, so each pixel becomes the plain mean
        ' of its channels, e.g. (90, 150, 30) turns into (90, 90, 90).
        Dim cm As New ColorMatrix ' Create a ColorMatrix that will make the image gray scale.
        cm(0, 0) = 1.0F / 3
        cm(0, 1) = 1.0F / 3
        cm(0, 2) = 1.0F / 3
        cm(1, 0) = 1.0F / 3
        cm(1, 1) = 1.0F / 3
        cm(1, 2) = 1.0F / 3
        cm(2, 0) = 1.0F / 3
        cm(2, 1) = 1.0F / 3
        cm(2, 2) = 1.0F / 3
        Dim am As New ImageAttributes ' Create an ImageAttributes object to which the color matrix is applied
        am.SetColorMatrix(cm)
        Try
            'GRAY
            Dim gr As Graphics = Graphics.FromImage(picBitmap)
            ' Drawing the bitmap onto itself through the matrix greys the caller's image in place.
            gr.DrawImage(picBitmap, rect, 0, 0, picBitmap.Width, picBitmap.Height, GraphicsUnit.Pixel, am)
            gr.Dispose()
        Catch
            'Exception: Palette does not match format Premultiplied_32_ARGB
            Dim bmpTest As Bitmap = New Bitmap(picBitmap.Width, picBitmap.Height, Imaging.PixelFormat.Format24bppRgb)
            For i As Integer = 0 To picBitmap.Width - 1
                For j As Integer = 0 To picBitmap.Height - 1
                    bmpTest.SetPixel(i, j, picBitmap.GetPixel(i, j))
                Next j
            Next i
            'GRAY
            Dim gr As Graphics = Graphics.FromImage(bmpTest)
            ' The source is still the original bitmap, so the copied pixels are painted over with
            ' their greyed versions.
            gr.DrawImage(picBitmap, rect, 0, 0, picBitmap.Width, picBitmap.Height, GraphicsUnit.Pixel, am)
            gr.Dispose()
            picBitmap.Dispose()
            picBitmap = bmpTest
        End Try

        ' Both loops include their upper bound, so the text has CalcHeight + 1 rows of CalcWidth +
        ' 1 characters: an image 100 wide and 50 high gives 6 rows of 21 characters.
        Dim CalcHeight As Integer = CInt(picBitmap.Height / 10)
        Dim CalcWidth As Integer = CInt(picBitmap.Width / 5)
        For i_y As Integer = 0 To CalcHeight
            Dim y_offset As Integer = i_y * 10
            For i_x As Integer = 0 To CalcWidth
                Dim x_offset As Integer = i_x * 5
                Dim sum As Integer = 0
                Dim i_box_y As Integer = 0
                ' The sampling box runs from 0 to 10 on both axes, 121 samples per character, each
                ' contributing 0 to 10, and neighbouring boxes overlap because offsets step by
                ' only 5 and 10.
                Do
                    Dim i_box_x As Integer = 0
                    Do
                        Dim y As Integer = i_box_y + y_offset
                        Dim x As Integer = i_box_x + x_offset
                        Try
                            Dim clr As Color = picBitmap.GetPixel(x, y)
                            sum += CInt(clr.GetBrightness * 10)
                        Catch
                            ' Coordinates past the right or bottom edge make GetPixel throw; they
                            ' count as full brightness, so partial boxes at the borders lean
                            ' towards lighter glyphs.
                            sum += 10
                        End Try
                        i_box_x += 1
                    Loop Until i_box_x > 10
                    i_box_y += 1
                Loop Until i_box_y > 10
                ' The sum ranges from 0 to 1210, so the average lies in 0 to 121 and CInt rounds
                ' halves to even. A uniform grey with brightness 0.5 gives 5 per sample, 605 in
                ' all, 60.5 rounded to 60, which fails < 60 and lands on < 65, producing i; pure
                ' white gives 121 and a blank.
                averageBrightness = CInt(sum / 10)
                ' The thresholds step by 5 from 20 to 90, so anything below 20 becomes # and
                ' anything 90 or more becomes a blank; darker boxes get denser glyphs.
                Select Case averageBrightness
                    Case Is < 80 / 4
                        sb.Append("#"c)
                    Case Is < 100 / 4
                        sb.Append("W"c)
                    Case Is < 120 / 4
                        sb.Append("K"c)
                    Case Is < 140 / 4
                        sb.Append("D"c)
                    Case Is < 160 / 4
                        sb.Append("G"c)
                    Case Is < 180 / 4
                        sb.Append("L"c)
                    Case Is < 200 / 4
                        sb.Append("f"c)
                    Case Is < 220 / 4
                        sb.Append("t"c)
                    Case Is < 240 / 4
                        sb.Append("j"c)
                    Case Is < 260 / 4
                        sb.Append("i"c)
                    Case Is < 280 / 4
                        sb.Append("+"c)
                    Case Is < 300 / 4
                        sb.Append(";"c)
                    Case Is < 320 / 4
                        sb.Append(","c)
                    Case Is < 340 / 4
                        sb.Append(":"c)
                    Case Is < 360 / 4
                        sb.Append("·"c)
                    Case Else
                        sb.Append(" "c)
                End Select
            Next i_x
            sb.Append(Environment.NewLine)
        Next i_y

        picBitmap.Dispose()
        Return sb.ToString
    End Function

    ' OPTIMIZED FOR TEXTBOXES
    ' Optimized for small letters (reduced the width of letters)
    ' Height is half
    Public Shared Function Bitmap2Ascii(ByVal picBitmap As Image, ByVal nMaxCharWidth As Integer, ByVal oPalette As AsciiPalette, ByVal bFullHight As Boolean, ByVal bInverse As Boolean) As String
        Dim sPalette2 As String = ";,"
        Dim sPalette4 As String = "#:. "
        Dim sPalette6 As String = "I;:,. "
        Dim sPalette8 As String = "MDti;,. "
        Dim sPalette16 As String = "#MKDGLftji+;:,. "
        Dim sPalette24 As String = "#BMWKDGLftjxnuvcri+;:,. "
        Dim sPalette32 As String = "@#%&8BMWKDGLftjxnuvcr?l!i<+;:,. "
        Dim sPalette64 As String = "@#$%&8BMW*mwqpdbkhaoQ0OZXYUJCLtfjzxnuvcr[]{}1()|/?Il!i><+_-;,'. "

        Dim sPaletteNumbers As String = "8946503721 "
        Dim sPaletteShade As String = Convert.ToChar(9608) & Convert.ToChar(9619) & Convert.ToChar(9618) & Convert.ToChar(9617) & " " '█▓▒░
        Dim sPaletteBW As String = Convert.ToChar(9608) & " "

        ' nSkipRows is only used as a divisor of the scaled height; with bFullHight False the text
        ' has half as many rows as a proportional copy would.
        Dim nSkipRows As Integer
        If bFullHight Then
            nSkipRows = 1
        Else
            nSkipRows = 2
        End If

        Dim nCharWidth As Integer
        ' A negative width derives the count from the primary screen: 1920 pixels wide gives 1920
        ' / 7 = 274.3, rounded to 274, minus 8 = 266. Zero means one character per source pixel,
        ' and any choice is then capped at the image width so the image is never enlarged
        ' horizontally.
        If nMaxCharWidth < 0 Then
            nCharWidth = Convert.ToInt32(System.Windows.Forms.Screen.PrimaryScreen.Bounds.Width / 7) - 8
        ElseIf nMaxCharWidth = 0 Then
            nCharWidth = picBitmap.Width
        Else
            nCharWidth = nMaxCharWidth
        End If
        If picBitmap.Width < nCharWidth Then nCharWidth = picBitmap.Width

        Dim objStringBuilder As New StringBuilder
        ' The image is resampled so each output pixel becomes one character; height keeps the
        ' aspect ratio and is divided by nSkipRows, e.g. 800 x 600 at 200 characters in
        ' half-height mode gives floor(200 * 0.75 / 2) = 75 rows. A result of zero rows makes the
        ' Bitmap constructor throw.
        Dim oBitmap As Bitmap = New Bitmap(picBitmap, nCharWidth, Convert.ToInt32(Math.Floor(nCharWidth * (CType(picBitmap.Height, Double) / CType(picBitmap.Width, Double)) / nSkipRows)))
        Dim objColor As Color
        Dim sglColorBrightness As Single
        Dim chaPalette() As Char = Nothing
        Dim nPaletteLength As Integer
        Dim nPaletteIndex As Integer

        ' An oPalette value outside the enum leaves chaPalette as Nothing, and the Length read
        ' below then throws.
        Select Case oPalette
            Case AsciiPalette.PalASCII2 : chaPalette = sPalette2.ToCharArray
            Case AsciiPalette.PalASCII4 : chaPalette = sPalette4.ToCharArray
            Case AsciiPalette.PalASCII6 : chaPalette = sPalette6.ToCharArray
            Case AsciiPalette.PalASCII8 : chaPalette = sPalette8.ToCharArray
            Case AsciiPalette.PalASCII16 : chaPalette = sPalette16.ToCharArray
            Case AsciiPalette.PalASCII24 : chaPalette = sPalette24.ToCharArray
            Case AsciiPalette.PalASCII32 : chaPalette = sPalette32.ToCharArray
            Case AsciiPalette.PalASCII64 : chaPalette = sPalette64.ToCharArray
            Case AsciiPalette.PalNumbers : chaPalette = sPaletteNumbers.ToCharArray
            Case AsciiPalette.PalShade : chaPalette = sPaletteShade.ToCharArray
            Case AsciiPalette.PalBW : chaPalette = sPaletteBW.ToCharArray
        End Select


        ' nPaletteLength holds the last valid index, not the count, so brightness 0 maps to index
        ' 0 and brightness 1 to the final glyph.
        nPaletteLength = chaPalette.Length - 1

        For y As Integer = 0 To oBitmap.Height - 1
            For x As Integer = 0 To oBitmap.Width - 1
                objColor = oBitmap.GetPixel(x, y)
                sglColorBrightness = objColor.GetBrightness

                Try
                    ' Convert.ToInt32 rounds halves to even: with the 16-glyph palette, brightness
                    ' 0.5 gives 7.5, index 8 and j; inverse gives 15 - 8 = 7 and t.
                    If bInverse Then
                        nPaletteIndex = (nPaletteLength - Convert.ToInt32(sglColorBrightness * nPaletteLength))
                    Else
                        nPaletteIndex = (Convert.ToInt32(sglColorBrightness * nPaletteLength))
                    End If
                    ' If indexing fails, the catch drops only that character, so the row comes out
                    ' shorter instead of aborting the rendering.
                    objStringBuilder.Append(chaPalette(nPaletteIndex))
                Catch
                    ' do nothing
                End Try
            Next x
            objStringBuilder.Append(Environment.NewLine)
        Next y

        ' Only the resampled copy is disposed; the caller keeps ownership of picBitmap.
        oBitmap.Dispose()
        Return objStringBuilder.ToString

    End Function

''' <summary>
''' Inverts each colour channel and keeps alpha, e.g. (A 255, R 200, G 0, B 50) becomes (255, 55,
''' 255, 205).
''' </summary>
Public Shared Function ComplementaryColor(ByVal oColor As Color) As Color
    Return Color.FromArgb(oColor.A, 255 - oColor.R, 255 - oColor.G, 255 - oColor.B)
End Function

''' <summary>
''' Picks the Perflib language subkey whose counter table yields a readable counter, preferring a
''' match with the user's locale over 009; returns an empty string when no subkey works.
''' </summary>
Public Shared Function GetPerformanceCounterLanguage() As String
    Dim sCurrentLanguageCode As String
    Dim sLanguageCode As String = ""
    Dim nCounterNumber As Integer
    Dim sCounterName() As String
    Dim sCounterCategoryName As String
    Dim sCounterCounterName As String
    Dim nCounterValue As Long = -1

    ' get current user langauge
    Try
        ' Locale is a hexadecimal identifier; its last two digits prefixed by 0 form the subkey
        ' name compared below, so 00000407 becomes 007. A missing key or value throws and falls
        ' back to 009.
        Using oInternationalKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Control Panel\International", False)
            sCurrentLanguageCode = oInternationalKey.GetValue("Locale").ToString
        End Using
        sCurrentLanguageCode = "0" & sCurrentLanguageCode.Substring(sCurrentLanguageCode.Length - 2, 2)
    Catch
        sCurrentLanguageCode = "009"
    End Try

    Try
        Using oPerflibKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib", False)
        ' Each language subkey's Counter value is a multi-string listing an index followed by its
        ' name, so a name sits one entry after its number.
        For Each sPerflibLanguageCode As String In oPerflibKey.GetSubKeyNames
            Using oLanguageKey As RegistryKey = oPerflibKey.OpenSubKey(sPerflibLanguageCode, False)
                sCounterName = CType(oLanguageKey.GetValue("Counter"), String())
            End Using
            If sCounterName IsNot Nothing Then
                sCounterCategoryName = ""
                sCounterCounterName = ""
                ' The scan stops once both names are found. If a matching index is the last entry,
                ' reading past the end throws and the outer catch ends the whole search, returning
                ' whatever code was chosen so far.
                For nCounterNumber = 0 To sCounterName.Length - 1
                    If Not String.IsNullOrEmpty(sCounterCategoryName) AndAlso Not String.IsNullOrEmpty(sCounterCounterName) Then Exit For
                    If sCounterName(nCounterNumber).Trim = "238" Then
                        sCounterCategoryName = sCounterName(nCounterNumber + 1).Trim
                    ElseIf sCounterName(nCounterNumber).Trim = "6" Then
                        sCounterCounterName = sCounterName(nCounterNumber + 1).Trim
                    End If
                Next nCounterNumber
                ' A counter built from this language's names is read once; reaching the comparison
                ' below without an exception marks the language as usable.
                Try
                    Using oPerformanceCounter As PerformanceCounter = New PerformanceCounter
                        oPerformanceCounter.CategoryName = sCounterCategoryName
                        oPerformanceCounter.CounterName = sCounterCounterName
                        oPerformanceCounter.InstanceName = "0"
                        nCounterValue = Convert.ToInt64(oPerformanceCounter.NextValue)
                    End Using
                    ' counter value >= 0
                    If nCounterValue > -1 Then
                        ' The first usable language is kept; a later usable one replaces it only
                        ' when it is not 009 and the current choice differs from the user's code,
                        ' so once the user's own language is chosen it stays.
                        If String.IsNullOrEmpty(sLanguageCode) Then
                            sLanguageCode = sPerflibLanguageCode
                        Else
                            If Not String.IsNullOrEmpty(sLanguageCode) AndAlso Not String.IsNullOrEmpty(sPerflibLanguageCode) AndAlso sPerflibLanguageCode <> "009" AndAlso sLanguageCode <> sCurrentLanguageCode Then
                                sLanguageCode = sPerflibLanguageCode
                            End If
                        End If
                    End If
                Catch
                    ' ignore
                End Try
            End If
        Next
        End Using
    Catch
        ' ignore
    End Try

    Return sLanguageCode

End Function

''' <summary>
''' Looks up the index of an English name in the 009 table and translates it through the numeric
''' overload. When the name appears more than once, the last occurrence decides; a name in the very
''' first entry reads index -1 and the catch returns an empty string.
''' </summary>
Public Shared Function GetPerformanceCounterName(ByVal sLanguage As String, ByVal sEnglishCounterName As String) As String
    Dim sCounterName() As String
    Dim nCounterNumber As Integer
    Dim sCounterNumber As String = ""

    Try
        Using oEnglishKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib\" & "009", False)
            sCounterName = CType(oEnglishKey.GetValue("Counter"), String())
        End Using
        For nCounterNumber = 0 To sCounterName.Length - 1
            If sCounterName(nCounterNumber).Trim = sEnglishCounterName Then sCounterNumber = sCounterName(nCounterNumber - 1)
        Next nCounterNumber
        ' A non-numeric entry before the name makes Convert.ToInt32 throw, which also ends in an
        ' empty string.
        If Not String.IsNullOrEmpty(sCounterNumber) Then Return GetPerformanceCounterName(sLanguage, Convert.ToInt32(sCounterNumber))
    Catch
        ' ignore
    End Try

    ' return empty
    Return ""

End Function

''' <summary>
''' Returns the untrimmed entry following the number in the given language's Counter table, so
''' surrounding spaces stored in the registry survive; the first match wins, and a missing key or
''' value throws inside the Try and yields an empty string.
''' </summary>
Public Shared Function GetPerformanceCounterName(ByVal sLanguage As String, ByVal nCounterNumber As Integer) As String
    Dim sCounterName() As String
    Dim nCounterNumberEntry As Integer

    Try
        Using oLanguageKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows NT\CurrentVersion\Perflib\" & sLanguage, False)
            sCounterName = CType(oLanguageKey.GetValue("Counter"), String())
        End Using
        For nCounterNumberEntry = 0 To sCounterName.Length - 1
            If sCounterName(nCounterNumberEntry).Trim = nCounterNumber.ToString Then Return sCounterName(nCounterNumberEntry + 1)
        Next nCounterNumberEntry
    Catch
        ' ignore
    End Try

    ' return empty
    Return ""

End Function

''' <summary>
''' oPerformanceCounter must already be an instance; this sets its names and uses NextValue as a
''' probe, localized names first and English ones second, with False meaning neither pair could be
''' read. sInstanceName must not be Nothing because Trim is called on it directly.
''' </summary>
Public Shared Function InitPerformanceCounter(ByRef oPerformanceCounter As PerformanceCounter, ByVal sCategoryName As String, ByVal sEnglishCounterName As String, Optional ByVal sInstanceName As String = "") As Boolean
    Dim sLanguage As String
    Dim nTestValue As Object

    ' Nothing becomes an empty string so the Trim calls below cannot throw.
    If String.IsNullOrEmpty(sCategoryName) Then sCategoryName = ""
    If String.IsNullOrEmpty(sEnglishCounterName) Then sEnglishCounterName = ""

    ' get current language (= 009 = default English)
    sLanguage = GetPerformanceCounterLanguage()

    ' get localized performance counter name
    oPerformanceCounter.CategoryName = GetPerformanceCounterName(sLanguage, sCategoryName.Trim)
    ' Category names are translated through the same index table as counter names, and an unknown
    ' name comes back as an empty string.
    oPerformanceCounter.CounterName = GetPerformanceCounterName(sLanguage, sEnglishCounterName.Trim)
    If Not String.IsNullOrEmpty(sInstanceName.Trim) Then oPerformanceCounter.InstanceName = sInstanceName.Trim

    ' test localized name first
    Try
        ' This first read only proves the category and counter can be opened; its value is
        ' discarded.
        nTestValue = oPerformanceCounter.NextValue
    Catch
        ' then test default language (english)
        oPerformanceCounter.CategoryName = sCategoryName.Trim
        oPerformanceCounter.CounterName = sEnglishCounterName.Trim
        Try
            ' Only the English category and counter names are retried; an instance name set
            ' earlier is kept for this attempt.
            nTestValue = oPerformanceCounter.NextValue
        Catch
            Return False
        End Try
    End Try

    Return True

End Function

   
''' <summary>
''' Lists the instances of the English-named Network Interface category, dropping the loopback entry
''' by a case-insensitive match. Nothing is caught, so a missing category throws to the caller.
''' </summary>
Public Shared Function GetNetworkAdapterNames() As List(Of String)
    Dim listNetworkAdapterNames As New List(Of String)
    Dim oCategory As New PerformanceCounterCategory("Network Interface")
    Dim aInstances() As String = oCategory.GetInstanceNames

    For Each sInstance In aInstances
        If sInstance.ToLower <> "ms tcp loopback interface" Then listNetworkAdapterNames.Add(sInstance)
    Next sInstance
    Return listNetworkAdapterNames
End Function

    ''' <summary>
    ''' Scales by powers of 1024 and rounds to two decimals, formatted with the current culture's
    ''' decimal separator: 1536 gives 1.5 KiB and 1610612736 gives 1.5 GiB. Dividing the ULong
    ''' yields a Double, so each test compares the fractional value against 1; anything under 1024
    ''' is printed whole with Byte.
    ''' </summary>
    Public Shared Function DiskSizeI(ByVal nSize As ULong) As String
        If (nSize / 1024 / 1024 / 1024 / 1024) >= 1 Then
            Return Math.Round(nSize / 1024 / 1024 / 1024 / 1024, 2).ToString & " TiB"
        ElseIf (nSize / 1024 / 1024 / 1024) >= 1 Then
            Return Math.Round(nSize / 1024 / 1024 / 1024, 2).ToString & " GiB"
        ElseIf (nSize / 1024 / 1024) >= 1 Then
            Return Math.Round(nSize / 1024 / 1024, 2).ToString & " MiB"
        ElseIf (nSize / 1024) >= 1 Then
            Return Math.Round(nSize / 1024, 2).ToString & " KiB"
        Else
            Return CType(nSize, String) & " Byte"
        End If
    End Function

''' <summary>
''' Same ladder with powers of 1000: 1500000 gives 1.5 MB, and anything under 1000 is printed whole
''' with Byte.
''' </summary>
Public Shared Function DiskSize(ByVal nSize As ULong) As String
    If (nSize / 1000 / 1000 / 1000 / 1000) >= 1 Then
        Return Math.Round(nSize / 1000 / 1000 / 1000 / 1000, 2).ToString & " TB"
    ElseIf (nSize / 1000 / 1000 / 1000) >= 1 Then
        Return Math.Round(nSize / 1000 / 1000 / 1000, 2).ToString & " GB"
    ElseIf (nSize / 1000 / 1000) >= 1 Then
        Return Math.Round(nSize / 1000 / 1000, 2).ToString & " MB"
    ElseIf (nSize / 1000) >= 1 Then
        Return Math.Round(nSize / 1000, 2).ToString & " KB"
    Else
        Return CType(nSize, String) & " Byte"
    End If
End Function
   
   
''' <summary>
''' CType converts a stored string or number of 1 to True and 0 to False; a missing value comes back
''' as Nothing and so as False, as does a missing key.
''' </summary>
Public Shared Function GetSwapMouseButtonsState() As Boolean
    Try
        Dim objRegistryKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Control Panel\Mouse", False)
        If objRegistryKey IsNot Nothing Then
            Return CType(objRegistryKey.GetValue("SwapMouseButtons"), Boolean)
        End If
    Catch
    End Try
    Return False
    End Function

''' <summary>
''' Writes the flag as a DWORD of 1 or 0; only the registry value changes, nothing here notifies
''' running programs, and all failures are swallowed.
''' </summary>
Public Shared Sub SwapMouseButtons(ByVal bSwap As Boolean)
    Try
        Dim objRegistryKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Control Panel\Mouse", True)
        If objRegistryKey IsNot Nothing Then
            If bSwap Then
                objRegistryKey.SetValue("SwapMouseButtons", 1)
            Else
                objRegistryKey.SetValue("SwapMouseButtons", 0)
            End If
        End If
    Catch
    End Try
End Sub
    ''' <summary>
    ''' Toggles by reading the flag with the same Boolean conversion as GetSwapMouseButtonsState and
    ''' writing the opposite; a missing value reads as False, so the first toggle writes 1.
    ''' </summary>
    Public Shared Sub SwapMouseButtons()
        Try
            Dim objRegistryKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Control Panel\Mouse", True)
            If objRegistryKey IsNot Nothing Then
                If CType(objRegistryKey.GetValue("SwapMouseButtons"), Boolean) Then
                    objRegistryKey.SetValue("SwapMouseButtons", 0)
                Else
                    objRegistryKey.SetValue("SwapMouseButtons", 1)
                End If
            End If
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Reads a machine-wide policy value; a missing key or value reads as False.
    ''' </summary>
    Public Shared Function GetMouseCursorSuppressionState() As Boolean
        Try
            Dim objRegistryKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", False)
            If objRegistryKey IsNot Nothing Then
                Return CType(objRegistryKey.GetValue("EnableCursorSuppression"), Boolean)
            End If
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Opening this key writable under HKEY_LOCAL_MACHINE needs rights the process may lack; a
    ''' denied open throws and the function returns False. A missing key writes nothing yet still
    ''' returns True.
    ''' </summary>
    Public Shared Function SetMouseCursorSuppression(ByVal bEnable As Boolean) As Boolean
        Try
            Dim objRegistryKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\Policies\System", True)
            If objRegistryKey IsNot Nothing Then
                If bEnable Then
                    objRegistryKey.SetValue("EnableCursorSuppression", 1)
                Else
                    objRegistryKey.SetValue("EnableCursorSuppression", 0)
                End If
            End If
            Return True
        Catch
        End Try
        Return False
    End Function

    ''' <summary>
    ''' The presence of the App Paths subkey for the named executable is the whole test; the key's
    ''' contents are not read and any registry exception reaches the caller.
    ''' </summary>
    Public Shared Function IsCalc() As Boolean
        If Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\scalc.exe", False) IsNot Nothing Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Same presence test as IsCalc, for excel.exe.
    ''' </summary>
    Public Shared Function IsExcel() As Boolean
        If Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Microsoft\Windows\CurrentVersion\App Paths\excel.exe", False) IsNot Nothing Then
            Return True
        End If
        Return False
    End Function


    ''' <summary>
    ''' Collects machine-wide browser registrations, skipping any whose name contains iexplore in
    ''' any case and keeping only the part before the first hyphen, so Name-1234 becomes Name.
    ''' </summary>
    Public Shared Function GetBrowser() As List(Of String)
        Dim listBrowser As New List(Of String)
        Try
            Dim objRegistryKey As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Clients\StartMenuInternet", False)
            If objRegistryKey IsNot Nothing Then
                Dim aSubKeys As String() = objRegistryKey.GetSubKeyNames
                For Each sSubKey In aSubKeys
                    If Not sSubKey.ToLower.Contains("iexplore") Then
                        If sSubKey.Contains("-") Then
                            listBrowser.Add(sSubKey.Split("-"c)(0))
                        Else
                            listBrowser.Add(sSubKey)
                        End If
                    End If
                Next sSubKey
            End If
        Catch
        End Try
        Return listBrowser
    End Function

    ''' <summary>
    ''' Only the first subkey under the current user's key is examined: it is returned, cut at its
    ''' first hyphen, unless it contains iexplore, in which case the loop exits and an empty string
    ''' comes back.
    ''' </summary>
    Public Shared Function GetDefaultBrowser() As String
        Try
            Dim objRegistryKey As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Clients\StartMenuInternet", False)
            If objRegistryKey IsNot Nothing Then
                Dim aSubKeys As String() = objRegistryKey.GetSubKeyNames
                For i As Integer = 0 To aSubKeys.Length - 1
                    If aSubKeys(i).ToLower.Contains("iexplore") Then
                        Exit For
                    ElseIf aSubKeys(i).Contains("-") Then
                        Return aSubKeys(i).Split("-"c)(0)
                    Else
                        Return aSubKeys(i)
                    End If
                Next i
            End If
        Catch
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Every subkey under the current user's StartMenuInternet key is deleted first, then each
    ''' machine-wide subkey whose name contains sBrowserName, compared case-sensitively, is
    ''' recreated and filled by CopyRegistryEnties; an empty sBrowserName matches every subkey. The
    ''' result is True even when either key is missing and nothing changes, while an exception
    ''' returns False, possibly after the deletions already ran.
    ''' </summary>
    Public Shared Function SetDefaultBrowser(ByVal sBrowserName As String) As Boolean
        Dim listBrowser As New List(Of String)
        Try
            Using objRegistryKeyCUList As RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Clients\StartMenuInternet", False)
            Using objRegistryKeyCU As RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("SOFTWARE\Clients\StartMenuInternet", True)
            If objRegistryKeyCUList IsNot Nothing AndAlso objRegistryKeyCU IsNot Nothing Then
                Dim aCUSubKeys As String() = objRegistryKeyCU.GetSubKeyNames
                For Each sCUSubKey In aCUSubKeys
                    objRegistryKeyCU.DeleteSubKeyTree(sCUSubKey)
                Next sCUSubKey
                Dim aSubKeys As String() = objRegistryKeyCUList.GetSubKeyNames
                For Each sSubKey In aSubKeys
                    If sSubKey.Contains(sBrowserName) Then
                        ' The new subkey is created and closed at once, then reopened writable so
                        ' both handles used for the copy are owned by the Using block.
                        objRegistryKeyCU.CreateSubKey(sSubKey).Close()
                        Using oSourceKey As RegistryKey = objRegistryKeyCUList.OpenSubKey(sSubKey), oDestinationKey As RegistryKey = objRegistryKeyCU.OpenSubKey(sSubKey, True)
                            CopyRegistryEnties(oSourceKey, oDestinationKey)
                        End Using
                    End If
                Next sSubKey
            End If
            End Using
            End Using
        Catch
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Copies all values of oSource, then recurses into each subkey, creating it under
    ''' oDestination, and closes both child handles once that subtree is done. Destination values
    ''' with the same names are overwritten.
    ''' </summary>
    Private Shared Sub CopyRegistryEnties(ByVal oSource As RegistryKey, ByVal oDestination As RegistryKey)
        Dim sValueName As String
        Dim oValue As Object
        Dim oValueKind As RegistryValueKind
        For Each sValueName In oSource.GetValueNames
            ' REG_EXPAND_SZ data is read unexpanded, so the copy keeps the environment
            ' placeholders under the ExpandString kind.
            oValue = oSource.GetValue(sValueName, Nothing, RegistryValueOptions.DoNotExpandEnvironmentNames)
            oValueKind = oSource.GetValueKind(sValueName)
            oDestination.SetValue(sValueName, oValue, oValueKind)
        Next sValueName

        Dim aSourceSubKeys As String() = oSource.GetSubKeyNames
        For Each SourceSubKey In aSourceSubKeys
            Dim objRegistryKeySource As RegistryKey = oSource.OpenSubKey(SourceSubKey, False)
            Dim objRegistryKeyDestination As RegistryKey = oDestination.CreateSubKey(SourceSubKey)
            CopyRegistryEnties(objRegistryKeySource, objRegistryKeyDestination)
            objRegistryKeySource.Close()
            objRegistryKeyDestination.Close()
        Next SourceSubKey
    End Sub

    ''' <summary>
    ''' Takes the text after the first charset= up to the next double quote, but only when the page
    ''' also mentions http-equiv anywhere; the search is case-insensitive while the result keeps its
    ''' original case. For content="text/html; charset=utf-8" this yields utf-8. When no quote
    ''' follows, the length is -1, Substring throws, and an empty string is returned.
    ''' </summary>
    Public Shared Function GetHTMLCodePage(ByRef sHTML As String) As String
        Dim sCodePage As String = ""
        Try
            If sHTML.ToLower.Contains("http-equiv") AndAlso sHTML.ToLower.Contains("charset=") Then
                sCodePage = sHTML.Substring(sHTML.ToLower.IndexOf("charset=") + 8, sHTML.Substring(sHTML.ToLower.IndexOf("charset=") + 8).IndexOf(""""c))
            End If
        Catch
        End Try
        Return sCodePage
    End Function

    ''' <summary>
    ''' Deletes every character that Path.GetInvalidFileNameChars reports, so a:b?.txt becomes
    ''' ab.txt; Nothing or an empty name gives an empty string, and the result can itself be empty
    ''' when every character was invalid.
    ''' </summary>
    Public Shared Function RemoveInvalidFileNameChars(ByVal sFileName As String) As String
        Dim chaInvalidFileNameChar As Char

        If Not String.IsNullOrEmpty(sFileName) Then
            For Each chaInvalidFileNameChar In IO.Path.GetInvalidFileNameChars
                sFileName = sFileName.Replace(CType(chaInvalidFileNameChar, String), "")
            Next chaInvalidFileNameChar
            Return sFileName
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Replaces each invalid character with sReplace, or deletes it when sReplace is empty or
    ''' Nothing: a:b?.txt with _ becomes a_b_.txt.
    ''' </summary>
    Public Shared Function RemoveInvalidFileNameChars(ByVal sFileName As String, ByVal sReplace As String) As String
        Dim chaInvalidFileNameChar As Char

        If Not String.IsNullOrEmpty(sFileName) Then
            For Each chaInvalidFileNameChar In IO.Path.GetInvalidFileNameChars
                If String.IsNullOrEmpty(sReplace) Then
                    sFileName = sFileName.Replace(CType(chaInvalidFileNameChar, String), "")
                Else
                    sFileName = sFileName.Replace(CType(chaInvalidFileNameChar, String), sReplace)
                End If
            Next chaInvalidFileNameChar
            Return sFileName
        Else
            Return ""
        End If

    End Function
   
    ''' <summary>
    ''' Checks the current process token for the Administrators role; under User Account Control an
    ''' administrator's filtered token reports False until the process runs elevated.
    ''' </summary>
    Public Shared Function IsElevated() As Boolean
        Return New WindowsPrincipal(WindowsIdentity.GetCurrent()).IsInRole(WindowsBuiltInRole.Administrator)
    End Function

    ''' <summary>
    ''' All three separators come from InstalledUICulture, the culture of the installed operating
    ''' system, which may differ from the current culture that DiskSize and DiskSizeI use when
    ''' formatting.
    ''' </summary>
    Public Shared Function NumberDecimalSeparator() As String
        Return CultureInfo.InstalledUICulture.NumberFormat.NumberDecimalSeparator
    End Function
    Public Shared Function NumberGroupSeparator() As String
        Return CultureInfo.InstalledUICulture.NumberFormat.NumberGroupSeparator
    End Function
    Public Shared Function TimeSeparator() As String
        Return CultureInfo.InstalledUICulture.DateTimeFormat.TimeSeparator
    End Function


    Public Shared Sub RegisterEncoding()

    End Sub

End Class 'Functions
