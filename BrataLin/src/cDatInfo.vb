''' <summary>
''' Maps a data title to its module and back: "Int_LVL0" is module LVL0.
''' </summary>
Public Class cDatInfo
    Public Function GetModFromTitle(ByVal strTitle As String) As String
        Return Mid(strTitle, 5)
    End Function

    Public Function GetTitleFromMod(ByVal strMod As String) As String
        Return Module1.GetTitleFromMod(strMod)
    End Function
End Class

Public Class cCtlInfo
End Class
