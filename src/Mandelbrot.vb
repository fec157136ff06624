' Renders the Mandelbrot set into a Bitmap, either whole or as one horizontal strip out of
' nProcessor strips. Every public Mandel overload first calls Grenzen2. Grenzen2 derives the lower
' bound, the per-pixel steps and the bitmap size from the view bounds and the strip number. Mandel
' then hands off to a render method by precision: Decimal, Double or Single. All state lives in
' tWerte plus dObVersatz. Grenzen2 lowers the stored top in place for a strip and undoes that
' shift at the start of the next Grenzen2 call, so Ob read between calls can hold a shifted value.
Imports System.Drawing.Bitmap
Imports System.Runtime.InteropServices

Public Class Mandelbrot

    ''' <summary>
    ''' Bounds, steps and sizes that Grenzen2 and Grenzen write and the render methods only read.
    ''' </summary>
    Private tWerte As eWerte
    ''' <summary>
    ''' Zero while no shift is pending. Grenzen2 sets it for strip numbers above 1, and the Ob
    ''' setter clears it.
    ''' </summary>
    Private dObVersatz As Decimal ' shift of Ob by the last strip

    ''' <summary>
    ''' The constructor sets only max, li, re, ob and res, so ur, dx, dy, maxx and maxy stay zero
    ''' until Grenzen2 or Grenzen fills them.
    ''' </summary>
    Private Structure eWerte
        Dim max As Int32
        Dim li As Decimal 'links Mandelbrot
        Dim re As Decimal 'rechts Mandelbrot
        Dim ob As Decimal 'oben Mandelbrot
        Dim ur As Decimal 'unten Mandelbrot
        ''' <summary>
        ''' Set to (re - li) / maxx * res, which is positive while re &gt; li.
        ''' </summary>
        Dim dx As Decimal 'Schrit X-Richtung
        ''' <summary>
        ''' Set to (ur - ob) / maxy * res. Because ur is ob minus the width times maxy / maxx, this
        ''' equals -dx, so ob falls by one column step per row.
        ''' </summary>
        Dim dy As Decimal 'Schrit Y-Richtung
        ''' <summary>
        ''' Step factor. At res 2 each column advances twice the width / maxx, and the loops stop at
        ''' (maxx - 1) / res. So 800 columns give 400 drawn ones that still span the full width.
        ''' </summary>
        Dim res As Decimal
        ''' <summary>
        ''' Bitmap size. maxx is always the full width, while maxy may be a strip's rounded row
        ''' count.
        ''' </summary>
        Dim maxx As Int32
        Dim maxy As Int32

    End Structure

    ''' <summary>
    ''' Used only by the Mandel overloads that take it. REAL selects Decimal, SINGLE selects Single,
    ''' and any other value selects Double.
    ''' </summary>
    Enum Precision
        [SINGLE]
        [DOUBLE]
        REAL
    End Enum

    ''' <summary>
    ''' Default view: real bounds -1.7 to 2.7, top 1.65, 100 iterations, res 1. The literals and 165
    ''' / 100 are Double values converted to Decimal.
    ''' </summary>
    Sub New()
        tWerte.res = 1
        tWerte.li = -1.7
        tWerte.re = 2.7
        tWerte.ob = 165 / 100
        tWerte.max = 100
    End Sub

    'Linke Seite des Mandelbrot
    Property Li As Decimal
        Get
            Return tWerte.li
        End Get
        Set(value As Decimal)
            tWerte.li = value
        End Set
    End Property

    'Rechte Seite des Mandelbrot
    Property Re As Decimal
        Get
            Return tWerte.re
        End Get
        Set(value As Decimal)
            tWerte.re = value
        End Set
    End Property

    'Oberste Seite des Mandelbrot
    Property Ob As Decimal
        Get
            ' After a strip call with a processor number above 1, this returns the lowered top
            ' rather than the view's own top.
            Return tWerte.ob
        End Get
        Set(value As Decimal)
            tWerte.ob = value
            ' Drops any pending strip shift, so the next Grenzen2 starts from the top just set
            ' instead of adding the old shift to it.
            dObVersatz = 0
        End Set
    End Property

    'Auflösung
    Property Res As Decimal
        Get
            Return tWerte.res
        End Get
        Set(value As Decimal)
            tWerte.res = value
        End Set
    End Property

    'Maximale Iterationen
    Property Max As Int32
        Get
            Return tWerte.max
        End Get
        Set(value As Int32)
            ' The render loops stop once x0 > max, so each point runs at most max + 1 iterations.
            tWerte.max = value
        End Set
    End Property

    ''' <summary>
    ''' Prepares tWerte for one render. nProcessor splits the image into that many horizontal
    ''' strips, and nProcessorNumber, counted from 1, picks the strip; the defaults of 1 give the
    ''' whole image. A strip gets round(maxy / nProcessor) rows, and its top is lowered by
    ''' nProcessorNumber - 1 times that many rows, measured in steps of dx / res.
    ''' </summary>
    Sub Grenzen2(maxx As Int32, maxy As Int32, Optional nProcessor As Int32 = 1, Optional nProcessorNumber As Int32 = 1)
        ' Ob is first moved back by the shift of the previous call.
        tWerte.ob += dObVersatz
        ' Cleared here so it holds only the shift made by this call. With nProcessorNumber 1 it
        ' stays zero.
        dObVersatz = 0
        If nProcessor > 1 Then
            ' The factor rounded / exact strip height stretches ur so that a strip's share of
            ' ob - ur matches the rows it really gets. For example, 601 rows on 2 processors gives
            ' 301 / 300.5.
            tWerte.ur = tWerte.ob - (tWerte.re - tWerte.li) * (maxy / maxx) * (CInt(Math.Round(maxy / nProcessor, 0, MidpointRounding.AwayFromZero)) / (maxy / nProcessor))
            ' Away-from-zero rounding turns 300.5 into 301. A result of 0, such as maxy 1 with
            ' nProcessor 3, makes every Mandel overload return Nothing.
            tWerte.maxy = CInt(Math.Round(maxy / nProcessor, 0, MidpointRounding.AwayFromZero))
        Else
            ' maxy / maxx on two Int32 values is a Double division, so ur goes through Double
            ' before being stored as Decimal.
            tWerte.ur = tWerte.ob - (tWerte.re - tWerte.li) * (maxy / maxx)
            tWerte.maxy = maxy
        End If
        ' Ob is shifted in place. The shift is kept in dObVersatz and taken back by the next
        ' call.
        If nProcessorNumber > 1 Then
            ' Example: maxx 800, maxy 601, width 4.4, nProcessor 2, strip 2. The stretched height
            ' 4.4 * 601 / 800 * 301 / 300.5 is 3.311, and half of it is 1.6555. That is exactly
            ' 301 steps of dx 0.0055, so strip 2 begins just below strip 1's 301 rows.
            dObVersatz = ((tWerte.ob - tWerte.ur) / nProcessor) * (nProcessorNumber - 1)
            tWerte.ob -= dObVersatz
        End If
        ' Recomputed from the lowered top with the full maxy, which replaces the stretched ur.
        ' This keeps dy at -(re - li) / maxx * res for every strip.
        tWerte.ur = tWerte.ob - (tWerte.re - tWerte.li) * (maxy / maxx)
        tWerte.dx = (tWerte.re - tWerte.li) / maxx * tWerte.res
        tWerte.dy = (tWerte.ur - tWerte.ob) / maxy * tWerte.res
        tWerte.maxx = maxx

    End Sub

    ''' <summary>
    ''' Whole-image form of Grenzen2 with the same ur, dx and dy. It neither undoes nor records a
    ''' strip shift, so after a strip call it works from the lowered top.
    ''' </summary>
    Sub Grenzen(maxx As Integer, maxy As Integer)
        tWerte.ur = tWerte.ob - (tWerte.re - tWerte.li) * (maxy / maxx)
        tWerte.dx = (tWerte.re - tWerte.li) / maxx * tWerte.res
        tWerte.dy = (tWerte.ur - tWerte.ob) / maxy * tWerte.res
        tWerte.maxx = maxx
        tWerte.maxy = maxy
    End Sub

    ''' <summary>
    ''' Draws strip nProcessorNumber of nProcessor in Decimal.
    ''' </summary>
    Public Function Mandel(maxx As Int32, maxy As Int32, nProcessor As Int32, nProcessorNumber As Int32) As Bitmap
        Grenzen2(maxx, maxy, nProcessor, nProcessorNumber)
        ' Grenzen2 stores the rounded strip height in maxy, and a bitmap of zero height cannot be
        ' created.
        If tWerte.maxy <= 0 Then
            Return Nothing
        End If
        Return Mandelbrot1()
    End Function

    ''' <summary>
    ''' Strip set-up with nProcessorNumber left at 1, so no shift is applied and the strip starts at
    ''' the view's top.
    ''' </summary>
    Public Function Mandel(maxx As Int32, maxy As Int32, nProcessor As Int32) As Bitmap
        Grenzen2(maxx, maxy, nProcessor)
        If tWerte.maxy <= 0 Then
            Return Nothing
        End If
        Return Mandelbrot1()
    End Function

    ''' <summary>
    ''' Whole image in Decimal.
    ''' </summary>
    Public Function Mandel(maxx As Int32, maxy As Int32) As Bitmap
        Grenzen2(maxx, maxy)
        If tWerte.maxy <= 0 Then
            Return Nothing
        End If
        Return Mandelbrot1()
    End Function

    ''' <summary>
    ''' Strip set-up, then the loop type by precision. The Else branch covers DOUBLE and any value
    ''' outside the enum.
    ''' </summary>
    Public Function Mandel(maxx As Int32, maxy As Int32, nProcessor As Int32, nProcessorNumber As Int32, ePrecision As Precision) As Bitmap
        Grenzen2(maxx, maxy, nProcessor, nProcessorNumber)
        If tWerte.maxy <= 0 Then
            Return Nothing
        ElseIf ePrecision = Precision.REAL Then ' genaueste PRECISSION
            Return Mandelbrot1()
        ElseIf ePrecision = Precision.SINGLE Then
            Return Mandelbrot4()
        Else
            Return Mandelbrot3()
        End If
    End Function

    ''' <summary>
    ''' As above, but the strip always starts at the view's top because nProcessorNumber defaults to
    ''' 1.
    ''' </summary>
    Public Function Mandel(maxx As Int32, maxy As Int32, nProcessor As Int32, ePrecision As Precision) As Bitmap
        Grenzen2(maxx, maxy, nProcessor)
        If tWerte.maxy <= 0 Then
            Return Nothing
        ElseIf ePrecision = Precision.REAL Then 'genaueste PRECISSION
            Return Mandelbrot1()
        ElseIf ePrecision = Precision.SINGLE Then
            Return Mandelbrot4()
        Else
            Return Mandelbrot3()
        End If
    End Function

    ''' <summary>
    ''' Whole image, with the loop type chosen by precision.
    ''' </summary>
    Public Function Mandel(maxx As Int32, maxy As Int32, ePrecision As Precision) As Bitmap
        Grenzen2(maxx, maxy)
        If tWerte.maxy <= 0 Then
            Return Nothing
        ElseIf ePrecision = Precision.REAL Then 'genaueste PRECISSION
            Return Mandelbrot1()
        ElseIf ePrecision = Precision.SINGLE Then
            Return Mandelbrot4()
        Else
            Return Mandelbrot3()
        End If
    End Function

    'gezeichnetes Bild genau REAL mit 3 PunkteBerechnung incl. Speedverbesserungsanweisungen
    Function Mandelbrot1() As Bitmap

        ' Draws by locking the bitmap as 24-bit RGB and writing three bytes per pixel in blue,
        ' green, red order, instead of one SetPixel call per point.
        Dim bild As New Bitmap(tWerte.maxx, tWerte.maxy)
        Dim bmdat As Imaging.BitmapData
        Dim ptr As IntPtr
        Dim y0 As Int32 = 0
        Dim lock As Imaging.BitmapData

        ' The lock is ReadWrite, so the bytes written below reach the bitmap when UnlockBits runs
        ' at the end.
        lock = bild.LockBits(New Drawing.Rectangle(0, 0, bild.Width, bild.Height), Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
        bmdat = lock
        ptr = bmdat.Scan0

        ' Berechnung der Punkte
        Dim xs, ys, re, im, re2, im2 As Decimal
        Dim x0 As Int32
        Dim x1 As Int32
        Dim y1 As Int32
        Dim li As Decimal = tWerte.li
        Dim ob As Decimal = tWerte.ob
        Dim max As Int32 = tWerte.max
        ' With res 1 this is maxx - 1, so every column is drawn. Math.Truncate returns a Decimal
        ' that is narrowed to Int32 here.
        Dim nLastColumn As Int32 = Math.Truncate(CDec(tWerte.maxx - 1) / tWerte.res)
        Dim nLastRow As Int32 = Math.Truncate(CDec(tWerte.maxy - 1) / tWerte.res)

        For y1 = 0 To nLastRow
            ' Rows start at y1 * Stride rather than y1 * width * 3, because Stride can include
            ' padding at the end of a row.
            y0 = y1 * bmdat.Stride
            For x1 = 0 To nLastColumn
                x0 = 0
                xs = 0
                ys = 0
                re = 0
                im = 0
                ' Iterates z = z² + c with c = -li - i·ob, so the left edge li -1.7 is the point
                ' 1.7. xs and ys hold z, and re and im hold their squares. ys is updated from the
                ' old xs before xs changes.
                Do
                    ys = 2 * xs * ys - ob
                    xs = re - im - li
                    re = xs * xs
                    im = ys * ys
                    x0 += 1
                Loop Until x0 > max Or re + im > 8
                ' x0 below Max means |z|^2 passed 8 early. Green is x0 + 1 Mod 256, so it fits a
                ' byte at any Max. For example, x0 = 30 gives 310 Mod 255 = 55 for blue and red.
                If max > x0 Then
                    Marshal.WriteByte(ptr, y0, CByte((x0 + 1) * 10 Mod 255))
                    Marshal.WriteByte(ptr, y0 + 1, CByte((x0 + 1) Mod 256))
                    Marshal.WriteByte(ptr, y0 + 2, CByte((x0 + 1) * 10 Mod 255))

                ElseIf re + im < 8 Then
                    ' Black for points that ran max + 1 steps without escaping. A point that
                    ' escapes exactly at step max fails both tests, so nothing is written for it.
                    Marshal.WriteByte(ptr, y0 + 0, 0)
                    Marshal.WriteByte(ptr, y0 + 1, 0)
                    Marshal.WriteByte(ptr, y0 + 2, 0)
                End If
                'gzeichnetes Bild genau
                li += tWerte.dx  'Berechnung der naechsten X-Position 
                ' Runs for every column, painted or not, so the byte offset stays aligned with x1.
                y0 = y0 + 3

            Next
            ' Each row restarts from the stored left edge, so rounding from repeated dx additions
            ' does not carry over into the next row.
            li = tWerte.li    'zurücksetzen der X-Position
            ob += tWerte.dy    ' Berechnung der naechsten Y-Position

        Next

        ' The bitmap cannot be used while its bits are locked, so they are released before it is
        ' returned.
        bild.UnlockBits(bmdat)

        Return bild
    End Function
    'gezeichnetes Bild genau REAL mit 1 PunkteBerechnung
    Function Mandelbrot2() As Bitmap
        ' Same iteration and colours as Mandelbrot1 in Decimal, but each point is drawn through
        ' SetPixel. Here re and im hold z, and re2 and im2 hold its squares.
        Dim x0 As Int32
        Dim x1 As Int32
        Dim y1 As Int32

        Dim re, im, re2, im2 As Decimal
        Dim li As Decimal = tWerte.li
        Dim ob As Decimal = tWerte.ob
        Dim max As Int32 = tWerte.max
        Dim nLastColumn As Int32 = Math.Truncate(CDec(tWerte.maxx - 1) / tWerte.res)
        Dim nLastRow As Int32 = Math.Truncate(CDec(tWerte.maxy - 1) / tWerte.res)
        ' Points that neither If paints keep the colour the new bitmap starts with.
        Dim bild As New Bitmap(tWerte.maxx, tWerte.maxy)   ' neues Bild erzeugen

        For y1 = 0 To nLastRow

            For x1 = 0 To nLastColumn
                x0 = 0
                re = 0
                im = 0
                re2 = 0 : im2 = 0

                Do
                    im = 2 * re * im - ob
                    re = re2 - im2 - li
                    re2 = re * re
                    im2 = im * im
                    x0 += 1
                Loop Until x0 > max Or re2 + im2 > 8
                ' Color.FromArgb throws for a component above 255, so green wraps at 256 as
                ' above. Both Ifs cannot hit, because escaping before Max means re2 + im2 > 8.
                If max > x0 Then bild.SetPixel(x1, y1, Drawing.Color.FromArgb((x0 + 1) * 10 Mod 255, (x0 + 1) Mod 256, (x0 + 1) * 10 Mod 255))
                If re2 + im2 < 8 Then bild.SetPixel(x1, y1, Drawing.Color.Black)
                li += tWerte.dx  'Berechnung der naechsten X-Position 
            Next
            li = tWerte.li    'zurücksetzen der X-Position
            ob += tWerte.dy    ' Berechnung der naechsten Y-Position

        Next

        Return bild
    End Function

    ' PunkteBerechnung mit  unsicheren Punktzahl 3
    Function Mandelbrot3() As Bitmap
        'Gezeichnetes Bild genauer double mit 3 Punkteberechnungen incl. Speedverbesserungsanweisungenen 
        Dim bild As New Bitmap(tWerte.maxx, tWerte.maxy)
        Dim bmdat As Imaging.BitmapData
        Dim ptr As IntPtr
        Dim y0 As Int32 = 0
        Dim lock As Imaging.BitmapData

        lock = bild.LockBits(New Drawing.Rectangle(0, 0, bild.Width, bild.Height), Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
        bmdat = lock
        ptr = bmdat.Scan0

        ' Berechnung der Punkte

        Dim xs, ys, re, im, re2, im2 As Double
        Dim x0 As Int32
        Dim x1 As Int32
        Dim y1 As Int32
        ' Double form of Mandelbrot1. The Decimal bounds are converted once here, and dx and dy at
        ' each step, so Double rounding builds up as dx is added along a row.
        Dim li As Double = tWerte.li
        Dim ob As Double = tWerte.ob
        Dim max As Int32 = tWerte.max
        Dim nLastColumn As Int32 = Math.Truncate(CDec(tWerte.maxx - 1) / tWerte.res)
        Dim nLastRow As Int32 = Math.Truncate(CDec(tWerte.maxy - 1) / tWerte.res)

        For y1 = 0 To nLastRow
            ' Row offset uses Stride for the same padding reason as in Mandelbrot1.
            y0 = y1 * bmdat.Stride
            For x1 = 0 To nLastColumn
                x0 = 0
                xs = 0
                ys = 0
                re = 0
                im = 0
                Do
                    ys = 2 * xs * ys - ob
                    xs = re - im - li
                    re = xs * xs
                    im = ys * ys
                    x0 += 1
                Loop Until x0 > max Or re + im > 8
                If max > x0 Then
                    Marshal.WriteByte(ptr, y0, CByte((x0 + 1) * 10 Mod 255))
                    Marshal.WriteByte(ptr, y0 + 1, CByte((x0 + 1) Mod 256))
                    Marshal.WriteByte(ptr, y0 + 2, CByte((x0 + 1) * 10 Mod 255))
                ElseIf re + im < 8 Then
                    Marshal.WriteByte(ptr, y0 + 0, 0)
                    Marshal.WriteByte(ptr, y0 + 1, 0)
                    Marshal.WriteByte(ptr, y0 + 2, 0)

                End If
                'gzeichnetes Bild genau
                li += CDbl(tWerte.dx)  'Berechnung der naechsten X-Position 
                y0 = y0 + 3

            Next
            li = CDbl(tWerte.li)    'zurücksetzen der X-Position
            ob += CDbl(tWerte.dy)    ' Berechnung der naechsten Y-Position

        Next

        bild.UnlockBits(bmdat)

        Return bild
    End Function

    ''' <summary>
    ''' Single-precision form of Mandelbrot3, chosen by Precision.SINGLE.
    ''' </summary>
    Function Mandelbrot4() As Bitmap
        'Gezeichnetes Bild genauer float mit 3 Punkteberechnungen incl. Speedverbesserungsanweisungenen 
        Dim bild As New Bitmap(tWerte.maxx, tWerte.maxy)
        Dim bmdat As Imaging.BitmapData

        Dim ptr As IntPtr
        Dim y0 As Int32 = 0
        Dim lock As Imaging.BitmapData


        lock = bild.LockBits(New Drawing.Rectangle(0, 0, bild.Width, bild.Height), Imaging.ImageLockMode.ReadWrite, Imaging.PixelFormat.Format24bppRgb)
        bmdat = lock
        ptr = bmdat.Scan0

        ' Berechnung der Punkte

        Dim xs, ys, re, im, re2, im2 As Single
        Dim x0 As Int32
        Dim x1 As Int32
        Dim y1 As Int32
        ' Single keeps about seven significant digits. With li at 1 and dx at 1e-8, li + dx rounds
        ' back to 1, so neighbouring columns land on the same point once dx is that small next to
        ' the bounds.
        Dim li As Single = tWerte.li
        Dim ob As Single = tWerte.ob
        Dim max As Int32 = tWerte.max
        Dim nLastColumn As Int32 = Math.Truncate(CDec(tWerte.maxx - 1) / tWerte.res)
        Dim nLastRow As Int32 = Math.Truncate(CDec(tWerte.maxy - 1) / tWerte.res)

        For y1 = 0 To nLastRow
            y0 = y1 * bmdat.Stride
            For x1 = 0 To nLastColumn
                x0 = 0
                xs = 0
                ys = 0
                re = 0
                im = 0
                Do
                    ys = 2 * xs * ys - ob
                    xs = re - im - li
                    re = xs * xs
                    im = ys * ys
                    x0 += 1
                Loop Until x0 > max Or re + im > 8
                If max > x0 Then
                    Marshal.WriteByte(ptr, y0, CByte((x0 + 1) * 10 Mod 255))
                    Marshal.WriteByte(ptr, y0 + 1, CByte((x0 + 1) Mod 256))
                    Marshal.WriteByte(ptr, y0 + 2, CByte((x0 + 1) * 10 Mod 255))

                ElseIf re + im < 8 Then
                    Marshal.WriteByte(ptr, y0 + 0, 0)
                    Marshal.WriteByte(ptr, y0 + 1, 0)
                    Marshal.WriteByte(ptr, y0 + 2, 0)

                End If
                'gzeichnetes Bild genau
                li += CSng(tWerte.dx)  'Berechnung der naechsten X-Position 
                y0 = y0 + 3

            Next
            li = CSng(tWerte.li)    'zurücksetzen der X-Position
            ob += CSng(tWerte.dy)    ' Berechnung der naechsten Y-Position

        Next

        bild.UnlockBits(bmdat)

        Return bild
    End Function
End Class
