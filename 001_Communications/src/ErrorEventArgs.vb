''' <summary>
''' Event arguments adding nothing to the connected-event arguments they inherit.
''' </summary>
Public Class ErrorEventArgs
    Inherits ConnectedEventArgs

End Class
