Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' Renders terrain by casting one ray per output column across a height map and a colour map, both
''' MAPSIZE square with 3 bytes per pixel.
''' </summary>
Public Class Voxelspace
  Implements IDisposable

  Private Const DEPTH As Integer = 400
  ''' <summary>
  ''' Map indices wrap with And (MAPSIZE - 1): with 1024, x = 1030 reads column 6.
  ''' </summary>
  Private MAPSIZE As Integer = 1024   ' 1024 x 1024  must be a power of 2 ( 128, 256, 512, 1024, 2048, ... )

  Private ColorPicture() As Byte
  Private HeightPicture() As Byte
  Private ResultPicture() As Byte
  Private SkyPicture() As Byte

  Public Camera As Cam

  Private bDisposed As Boolean = False

  Private HeightBitmap As Bitmap
  Private ColorBitmap As Bitmap
  Private oBitmap As Bitmap

  Public Property FileNameHeight As String
  Public Property FileNameColor As String
  Public Property OutputHeight As Integer
  Public Property OutputWidth As Integer

  Public Sub New()
    Camera.X = 512
    Camera.Y = 800
    Camera.Height = 78
    Camera.Angle = 0.0
    Camera.Tilt = -100
  End Sub

  Public Sub LoadMapFiles()


    ' *** Map Files ***
    Dim myResManager As New Resources.ResourceManager("cynedex.Logo", [GetType]().Assembly)
    ColorBitmap = DirectCast(myResManager.GetObject("Logo"), Bitmap)
    HeightBitmap = New Bitmap(ColorBitmap, New Size(1024, 1024))
    ' Heights come from the greyscale copy. Raycast reads the first byte of each pixel, which
    ' Greyscale made equal to the other two.
    HeightBitmap = DirectCast(Greyscale(HeightBitmap), Bitmap)
    Dim oLogo As Bitmap = ColorBitmap
    ColorBitmap = New Bitmap(oLogo, New Size(1024, 1024))
    oLogo.Dispose()

    '' load the files into a byte array
    MAPSIZE = HeightBitmap.Width
    Dim BmpDataM90 As BitmapData = HeightBitmap.LockBits(New Rectangle(0, 0, HeightBitmap.Width, HeightBitmap.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb) 'Returns the bitmapdata of the height bitmap.
    Dim ptrM90 = BmpDataM90.Scan0 ' Returns the pointer of the height bitmap
    Dim brM90 = BmpDataM90.Stride * BmpDataM90.Height 'returns the no of bytes in the height bitmap
    HeightPicture = New Byte(brM90) {} 'create byte array with lenght of bytes using scan0 pointer (ptrM90). brM90 is multiplied by the stride to make sure that all of the bytes fit
    Marshal.Copy(ptrM90, HeightPicture, 0, brM90) 'copy scan0 pointer to array 
    HeightBitmap.UnlockBits(BmpDataM90) ' unlock the height bitmap in memory

    Dim BmpDataM902 As BitmapData = ColorBitmap.LockBits(New Rectangle(0, 0, HeightBitmap.Width, HeightBitmap.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb) 'Returns the bitmapdata of the color bitmap.
    Dim ptrM902 = BmpDataM902.Scan0 ' Returns the pointer of the color bitmap
    Dim brM902 = BmpDataM902.Stride * BmpDataM902.Height 'returns the no of bytes in the color bitmap
    ColorPicture = New Byte(brM902) {} 'create byte array with lenght of bytes using scan0 pointer (ptrM902).
    Marshal.Copy(ptrM902, ColorPicture, 0, brM902) 'copy scan0 pointer to array 
    ColorBitmap.UnlockBits(BmpDataM902) ' unlock the color bitmap in memory


    ' Rows are packed at OutputWidth * 3 bytes with no padding, so the output size must be set
    ' before this runs.
    ReDim ResultPicture((OutputWidth * OutputHeight * 3) - 1)
    ReDim SkyPicture((OutputWidth * OutputHeight * 3) - 1)

    ' Bytes are in blue, green, red order.
    For idx As Integer = 0 To SkyPicture.Length - 1 Step 3
      SkyPicture(idx) = 255
      SkyPicture(idx + 1) = 153
      SkyPicture(idx + 2) = 51
    Next
    Array.Copy(SkyPicture, ResultPicture, SkyPicture.Length)

  End Sub

  ''' <summary>
  ''' Walks from (X1, Y1) toward (X2, Y2) one map unit per step and paints column Line upward. Max
  ''' is the topmost row painted so far, so nearer terrain hides farther terrain.
  ''' </summary>
  Private Sub Raycast(ByVal Line As Integer, ByVal X1 As Double, ByVal Y1 As Double, ByVal X2 As Double, ByVal Y2 As Double, ByVal D As Double)
    Dim deltaX As Double = X2 - X1
    Dim deltaY As Double = Y2 - Y1

    ' From Update the ray is at least 600 units long, so this is never zero there.
    Dim Length As Integer = CInt(Math.Truncate(Math.Sqrt((deltaX * deltaX) + (deltaY * deltaY))))

    deltaX /= Length
    deltaY /= Length

    Dim Max As Integer = Me.OutputHeight

    ' *** Performace Optimalisatie - Blokvariabelen vooraf bepaalt *** ===
    Dim iOutputWidth As Integer = Me.OutputWidth * 3
    Dim imapsize_1 As Integer = MAPSIZE - 1
    Dim index, i, L, imax As Integer, yProj As Double

    Line = (Line * 3)
    For i = 1 To Length
      X1 = X1 + deltaX
      Y1 = Y1 + deltaY

      index = (((CInt(Math.Truncate(Y1)) And imapsize_1) * MAPSIZE) + (CInt(Math.Truncate(X1)) And imapsize_1)) * 3
      ' Camera.Height 800, ground 200, i = 100, D = -1, Tilt 30 gives 600 / 100 * 100 - 30 = 570.
      yProj = Fix(((Camera.Height - HeightPicture(index)) / (Math.Abs(D) * i) * 100) - Camera.Tilt)
      If yProj < 0 Then yProj = 0

      ' Only rows from yProj down to just above Max are painted, since Max and the rows below it
      ' already hold nearer terrain.
      If yProj < Max Then
        imax = CInt(yProj)
        For L = imax To Max - 1
          imax = L * iOutputWidth + Line
          ResultPicture(imax) = ColorPicture(index)
          ResultPicture(imax + 1) = ColorPicture(index + 1)
          ResultPicture(imax + 2) = ColorPicture(index + 2)
        Next
      End If
      If yProj < Max Then
        Max = CInt(yProj)
      End If
    Next
  End Sub

  Public Function Update() As Image

    Dim iImageWidth As Integer = Me.OutputHeight
    Dim iImageHeight As Integer = Me.OutputWidth

    Array.Copy(SkyPicture, ResultPicture, SkyPicture.Length)

    Dim SinAngle As Double = Math.Sin(Camera.Angle)
    Dim CosAngle As Double = Math.Cos(Camera.Angle)

    Dim pleft, pdepth As Double
    Dim dx, dy As Double

    For i As Integer = 0 To Me.OutputWidth - 1
      ' Columns lie 2.25 units apart around the centre at depth 600, so with 704 columns, column 0
      ' gets pleft = -792. The vector is then rotated by Camera.Angle.
      pleft = (i - (Me.OutputWidth / 2)) * 2.25
      pdepth = -600
      dy = CosAngle * pleft + SinAngle * pdepth
      dx = -SinAngle * pleft + CosAngle * pdepth
      ' The last argument is the cosine between the ray and the view axis, which scales distance
      ' in Raycast against fisheye bending.
      Raycast(i, Camera.X, Camera.Y, dy + Camera.X, dx + Camera.Y, pdepth / Math.Sqrt(pleft * pleft + pdepth * pdepth))
    Next

    ' The previous frame is disposed here, so a caller must not keep the returned image past the
    ' next Update.
    If oBitmap IsNot Nothing Then oBitmap.Dispose()
    oBitmap = New Bitmap(OutputWidth, OutputHeight, PixelFormat.Format24bppRgb)
    Dim bd As BitmapData = oBitmap.LockBits(New Rectangle(0, 0, oBitmap.Width, oBitmap.Height), ImageLockMode.ReadWrite, PixelFormat.Format24bppRgb)
    Dim ptr As IntPtr = bd.Scan0
    Dim iLength As Integer = bd.Stride * bd.Height
    For iRow As Integer = 0 To OutputHeight - 1
      Marshal.Copy(ResultPicture, iRow * OutputWidth * 3, IntPtr.Add(ptr, iRow * bd.Stride), OutputWidth * 3)
    Next
    oBitmap.UnlockBits(bd)

    Return oBitmap
  End Function

  Private Shared Function Greyscale(ByVal picBitmap As Drawing.Bitmap) As Drawing.Image
    Dim picWidth As Integer = picBitmap.Width
    Dim picHeight As Integer = picBitmap.Height
    Dim bmBits As BitmapData
    Dim Scan0 As IntPtr
    Dim X As Integer, Y As Integer
    Dim Offset As Integer = 0

    Dim xR As Byte, xG As Byte, xB As Byte, xM As Byte

    bmBits = picBitmap.LockBits(New Rectangle(0, 0, picWidth, picHeight), ImageLockMode.ReadWrite, PixelFormat.Format32bppRgb)
    Scan0 = bmBits.Scan0

    For Y = 0 To picHeight - 1
      For X = 0 To picWidth - 1

        xB = Marshal.ReadByte(Scan0, Offset)
        xR = Marshal.ReadByte(Scan0, Offset + 1)
        xG = Marshal.ReadByte(Scan0, Offset + 2)

        ' The weights sum to 256, so the result never exceeds 255.
        xM = CByte((77 * xG + 151 * xR + 28 * xB) / 256)
        Marshal.WriteByte(Scan0, Offset, xM)
        Marshal.WriteByte(Scan0, Offset + 1, xM)

        Marshal.WriteByte(Scan0, Offset + 2, xM)
        Offset += 4
      Next
    Next

    picBitmap.UnlockBits(bmBits)

    Return picBitmap
  End Function

  Structure Cam
    Public X As Integer
    Public Y As Integer
    Public Height As Integer
    Public Angle As Double
    Public Tilt As Integer
  End Structure

  Public Sub Close()
    HeightBitmap?.Dispose()
    ColorBitmap?.Dispose()
    oBitmap?.Dispose()
  End Sub

  Protected Overridable Overloads Sub Dispose(ByVal bDisposing As Boolean)
    If Not Me.bDisposed Then
      If bDisposing Then
        HeightBitmap?.Dispose()
        ColorBitmap?.Dispose()
        oBitmap?.Dispose()
      End If
    End If
    Me.bDisposed = True
  End Sub
  Public Overloads Sub Dispose() Implements IDisposable.Dispose
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Dispose(True)
    GC.SuppressFinalize(Me)
  End Sub
End Class
