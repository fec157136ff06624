' Prints an image scaled to fit the page margins while keeping its aspect ratio. The image is
' either a screen capture of a form's area below its caption and menu (or of the whole primary
' screen), or a bitmap the caller supplies. Each Print overload stores the image in the oImage
' field and wires OnPrintPage, which reads that field. It then shows a printer dialog and either
' previews or prints once the user confirms, so oImage must be set before any page is rendered.
Imports System.Drawing.Printing

Public Class PrintScreenShot

   Private oImage As Image

   Public Sub Print(oForm As Form, Optional bPreview As Boolean = False)
      Dim oPrintPreviewDlg As New PrintPreviewDialog
      Dim oPrintDialog As New PrintDialog

      Dim oPrintDoc As New PrintDocument

      ' The capture is taken before any dialog is shown, so no dialog appears in the image.
      oImage = CaptureForm(oForm)
      AddHandler oPrintDoc.PrintPage, AddressOf OnPrintPage

      If oPrintDialog.ShowDialog = DialogResult.OK Then
         oPrintDoc.PrinterSettings = oPrintDialog.PrinterSettings

         If bPreview Then
            oPrintPreviewDlg.Document = oPrintDoc
            oPrintPreviewDlg.ShowDialog()
         Else
            oPrintDoc.Print()
         End If
      End If
      ' The captured bitmap belongs to this method and is released whether or not the user
      ' confirmed the dialog.
      oImage.Dispose()
      oImage = Nothing
      oPrintPreviewDlg.Dispose()
      oPrintDialog.Dispose()
      oPrintDoc.Dispose()
   End Sub

   Public Sub Print(oBitmap As Bitmap, Optional bPreview As Boolean = False)
      Dim oPrintPreviewDlg As New PrintPreviewDialog
      Dim oPrintDialog As New PrintDialog

      Dim oPrintDoc As New PrintDocument

      ' The caller's bitmap is rotated in place, so an 800x600 bitmap becomes 600x800 and is
      ' returned to the caller changed.
      If oBitmap.Width > oBitmap.Height Then
         oBitmap.RotateFlip(RotateFlipType.Rotate90FlipNone)
      End If
      oImage = oBitmap
      AddHandler oPrintDoc.PrintPage, AddressOf OnPrintPage

      If oPrintDialog.ShowDialog = DialogResult.OK Then
         oPrintDoc.PrinterSettings = oPrintDialog.PrinterSettings

         If bPreview Then
            oPrintPreviewDlg.Document = oPrintDoc
            oPrintPreviewDlg.ShowDialog()
         Else
            oPrintDoc.Print()
         End If
      End If
      oPrintPreviewDlg.Dispose()
      oPrintDialog.Dispose()
      oPrintDoc.Dispose()
   End Sub

   Private Sub OnPrintPage(obj As Object, ppea As PrintPageEventArgs)
      Dim grfx As Graphics = ppea.Graphics
      ' Subtracting half the unprintable width and height shifts the margin rectangle into the
      ' printable area's coordinates. For example, a page 850 wide with 800 printable and a left
      ' margin of 100 gives x = 100 - 25 = 75.
      Dim rectf As RectangleF = New RectangleF(ppea.MarginBounds.Left - (ppea.PageBounds.Width - grfx.VisibleClipBounds.Width) / 2, ppea.MarginBounds.Top - (ppea.PageBounds.Height - grfx.VisibleClipBounds.Height) / 2, ppea.MarginBounds.Width, ppea.MarginBounds.Height)

      ScaleImageIsotropically(grfx, oImage, rectf)
   End Sub

   Private Sub ScaleImageIsotropically(grfx As Graphics, img As Image, rectf As RectangleF)
      ' Pixels divided by DPI gives inches. A 1000x500 image at 100 DPI is 10x5, and a 650x900
      ' rectangle gives scale min(65, 90) = 65, so it is drawn at 650x325 and centred 287.5 down.
      Dim sizef As SizeF = New SizeF(img.Width / img.HorizontalResolution, img.Height / img.VerticalResolution)
      Dim fScale As Single = Math.Min(rectf.Width / sizef.Width, rectf.Height / sizef.Height)

      sizef.Width = sizef.Width * fScale
      sizef.Height = sizef.Height * fScale

      grfx.DrawImage(img, rectf.X + (rectf.Width - sizef.Width) / 2, rectf.Y + (rectf.Height - sizef.Height) / 2, sizef.Width, sizef.Height)
   End Sub

   Public Property Landscape As Boolean

   Private Function CaptureForm(Optional oForm As Form = Nothing) As Bitmap
      Dim oCaptureBitMap As Bitmap
      Dim oGraphicFromScreen As Graphics
      Dim nMenuHeight As Integer = 0

      If oForm IsNot Nothing Then
         For Each oControl As Control In oForm.Controls
            Try
               ' Only an exact MenuStrip type matches, and if several match, the last one's height
               ' is used.
               If oControl.GetType.ToString = "System.Windows.Forms.MenuStrip" Then
                  nMenuHeight = oControl.Height
               End If
            Catch
            End Try
         Next
         ' The border is removed on both sides, while the caption and menu are removed only from
         ' the top, matching the screen origin used below.
         oCaptureBitMap = New Bitmap(oForm.Width - SystemInformation.Border3DSize.Width * 2, _
                                     oForm.Height - (SystemInformation.Border3DSize.Height * 2 + SystemInformation.CaptionHeight + nMenuHeight))
         oGraphicFromScreen = Graphics.FromImage(oCaptureBitMap)
         oGraphicFromScreen.CopyFromScreen(oForm.Left + SystemInformation.Border3DSize.Width, _
                                           oForm.Top + SystemInformation.Border3DSize.Height + SystemInformation.CaptionHeight + nMenuHeight, _
                                           0, _
                                           0, _
                                           oCaptureBitMap.Size)
      Else
         Dim rExceptScreen As Rectangle = Screen.PrimaryScreen.Bounds
         oCaptureBitMap = New Bitmap(rExceptScreen.Width, rExceptScreen.Height)
         oGraphicFromScreen = Graphics.FromImage(oCaptureBitMap)
         oGraphicFromScreen.CopyFromScreen(0, _
                                           0, _
                                           0, _
                                           0, _
                                           oCaptureBitMap.Size)
      End If
      oGraphicFromScreen.Dispose()
      ' Only form and screen captures are rotated by Landscape; the bitmap overload ignores it.
      If Landscape Then
         oCaptureBitMap.RotateFlip(RotateFlipType.Rotate90FlipNone)
      End If
      Return oCaptureBitMap
   End Function

End Class
