<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Easteregg
  Inherits System.Windows.Forms.Form

  'Form overrides dispose to clean up the component list.
  <System.Diagnostics.DebuggerNonUserCode()> _
  Protected Overrides Sub Dispose(ByVal disposing As Boolean)
    Try
      If disposing AndAlso components IsNot Nothing Then
        components.Dispose()
      End If
    Finally
      MyBase.Dispose(disposing)
    End Try
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  'NOTE: The following procedure is required by the Windows Form Designer
  'It can be modified using the Windows Form Designer.  
  'Do not modify it using the code editor.
  <System.Diagnostics.DebuggerStepThrough()> _
  Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Easteregg))
    Me.picMap = New Controls1.ImageBoxSelect()
    Me.dtStart = New System.Windows.Forms.Timer(Me.components)
    CType(Me.picMap, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'picMap
    '
    Me.picMap.Dock = System.Windows.Forms.DockStyle.Fill
    Me.picMap.Inverse = False
    Me.picMap.Location = New System.Drawing.Point(0, 0)
    Me.picMap.Name = "picMap"
    Me.picMap.SelectRectangle = False
    Me.picMap.Size = New System.Drawing.Size(704, 213)
    Me.picMap.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
    Me.picMap.TabIndex = 9
    Me.picMap.TabStop = False
    '
    'dtStart
    '
    '
    'Easteregg
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(704, 213)
    Me.Controls.Add(Me.picMap)
    Me.DoubleBuffered = True
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "Easteregg"
    Me.Text = "About : CyneDex"
    CType(Me.picMap, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents picMap As Controls1.ImageBoxSelect
  Friend WithEvents dtStart As System.Windows.Forms.Timer
End Class
