<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WadPatientBlock
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WadPatientBlock))
        Me.paTop = New System.Windows.Forms.Panel()
        Me.paMain = New System.Windows.Forms.Panel()
        Me.hpHelp = New System.Windows.Forms.HelpProvider()
        Me.SuspendLayout()
        '
        'paTop
        '
        Me.paTop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.paTop.Location = New System.Drawing.Point(3, 3)
        Me.paTop.Name = "paTop"
        Me.paTop.Size = New System.Drawing.Size(780, 78)
        Me.paTop.TabIndex = 1
        '
        'paMain
        '
        Me.paMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.paMain.Location = New System.Drawing.Point(3, 87)
        Me.paMain.Name = "paMain"
        Me.paMain.Size = New System.Drawing.Size(780, 474)
        Me.paMain.TabIndex = 2
        '
        'hpHelp
        '
        Me.hpHelp.HelpNamespace = "cynedex.chm"
        '
        'WadPatientBlock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 562)
        Me.Controls.Add(Me.paMain)
        Me.Controls.Add(Me.paTop)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(800, 450)
        Me.Name = "WadPatientBlock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Editor zur Verwaltung der Testreihen"
        Me.ResumeLayout(False)

    End Sub
    
    Friend WithEvents paTop As System.Windows.Forms.Panel
    Friend WithEvents paMain As System.Windows.Forms.Panel
    Friend WithEvents hpHelp As System.Windows.Forms.HelpProvider
End Class
