Imports Controls1

Partial Class WadOptions
    Inherits System.Windows.Forms.Form
End Class
