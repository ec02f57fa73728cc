''' <summary>
''' Declares a class whose body holds no fields, methods or handlers.
''' </summary>
Public Class DevNumHelp

End Class
