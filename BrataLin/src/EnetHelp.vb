''' <summary>
''' Defines an empty class body with no state and no event handlers.
''' </summary>
Public Class EnetHelp

End Class
