''' <summary>
''' Declares the gridPad class, with no members or handlers of its own.
''' </summary>
Public Class gridPad

End Class
