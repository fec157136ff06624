Partial Class WinAlldat
    Inherits System.Windows.Forms.Form

    Friend WithEvents mnuDkgUpdate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuIvdkDocumentation As System.Windows.Forms.ToolStripMenuItem
End Class
