' Adds a private Boolean property and a public event to the WadOptions form.
Imports cynedex.MySystemWrapper
Imports cynedex.MyToolsWrapper

Partial Public Class WadOptions
    Inherits System.Windows.Forms.Form

    Private Property SendMailLog As Boolean
    ''' <summary>
    ''' Handlers must match the ChangeAlternatingRowsColorEventHandler delegate's signature.
    ''' </summary>
    Public Event ChangeAlternatingRowsColor As ChangeAlternatingRowsColorEventHandler
End Class
