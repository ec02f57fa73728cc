''' <summary>
''' Declares a public class that holds no state and defines no members.
''' </summary>
Public Class ValueHelp

End Class
