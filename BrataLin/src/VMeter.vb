''' <summary>
''' Declares the class with an empty body, adding no state or behaviour here.
''' </summary>
Public Class VMeter

End Class
