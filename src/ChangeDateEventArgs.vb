''' <summary>
''' Enthält das Datum das an den aufrufenden übergeben wird.
''' </summary>
Public Class ChangeDateEventArgs
    Inherits EventArgs
    ''' <summary>
    ''' Datum
    ''' </summary>
    Private _dtDate As Date
    ''' <summary>
    ''' Carries the date handed to the receiver of the event.
    ''' </summary>
    Public Property dtDate As Date
        Set(ByVal value As Date)
            _dtDate = value
        End Set
        Get
            Return _dtDate
        End Get
    End Property
End Class
