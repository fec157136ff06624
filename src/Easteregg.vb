''' <summary>
''' Runs a voxel-terrain fly-over in this form. On load it sizes the renderer to the picture box and
''' loads the maps, then a one-shot timer starts Film. Film moves the camera forward each frame,
''' renders it, shows it in picMap and puts the frame rate in the title. A key handled by
''' ProcessCmdKey or closing the form clears bAuto, which ends the loop and closes the form.
''' </summary>
Public Class Easteregg
  Private oVoxelspace As New Voxelspace()

  Private bAuto As Boolean = True
  Private oTimer As New Stopwatch

  Private sHeaderText As String

  Private Sub Easteregg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    sHeaderText = Me.Text & " "
    If IsCoreFramework() Then
      oVoxelspace.OutputWidth = picMap.Width - 1
    Else
      oVoxelspace.OutputWidth = picMap.Width
    End If
    oVoxelspace.OutputHeight = picMap.Height

    oVoxelspace.LoadMapFiles()

    Me.Width = 720
    Me.Height = 252

    ' Film blocks, so the timer starts it from the message loop rather than inside Load.
    dtStart.Enabled = True
    dtStart.Start()
  End Sub

  Private Sub Film()
    oVoxelspace.Camera.X = 512
    oVoxelspace.Camera.Y = 782
    oVoxelspace.Camera.Height = 800
    oVoxelspace.Camera.Angle = 0
    oVoxelspace.Camera.Tilt = 30

    Do While bAuto
      oTimer.Reset()
      oTimer.Start()
      ' With Angle 0, Sin is 0 and Cos is 1, so X stays 512 and Y drops by 6 per frame.
      oVoxelspace.Camera.X = CInt(oVoxelspace.Camera.X - 6 * Math.Sin(oVoxelspace.Camera.Angle))
      oVoxelspace.Camera.Y = CInt(oVoxelspace.Camera.Y - 6 * Math.Cos(oVoxelspace.Camera.Angle))

      Dim oFrame As Image = oVoxelspace.Update
      Using ms As New IO.MemoryStream
        oFrame.Save(ms, Imaging.ImageFormat.Bmp)
        Dim oOld As Image = picMap.Image
        ' Copying the frame through a BMP stream gives picMap its own image, independent of
        ' oFrame, which is disposed just after.
        picMap.Image = Image.FromStream(ms)
        If oOld IsNot Nothing Then oOld.Dispose()
      End Using
      oFrame.Dispose()
      picMap.Refresh()
      oTimer.Stop()
      Me.Text = sHeaderText & Math.Round(1000 / oTimer.ElapsedMilliseconds, 2) & " fps"

      ' Key and close messages are handled here, and only they clear bAuto.
      Application.DoEvents()
    Loop
    Me.Close()
  End Sub

  Protected Overrides Function ProcessCmdKey(ByRef msg As System.Windows.Forms.Message, ByVal keyData As System.Windows.Forms.Keys) As Boolean
    bAuto = False
    Return MyBase.ProcessCmdKey(msg, keyData)
  End Function

  Private Sub Easteregg_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.FormClosing
    bAuto = False
    oVoxelspace.Close()
  End Sub

  Private Sub dtStart_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtStart.Tick
    dtStart.Stop()
    dtStart.Enabled = False
    Film()
  End Sub

  Private Sub Easteregg_Disposed(sender As Object, e As EventArgs) Handles MyBase.Disposed
    oVoxelspace?.Dispose()
  End Sub

End Class
