Partial Public Class WinAlldat
    Inherits Form

End Class
