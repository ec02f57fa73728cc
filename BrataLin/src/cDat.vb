''' <summary>
''' The audio parameters of one device, IO and channel, one title a module ("Int_LVL0"); a
''' module with several values (EQ bands, mix sources) keeps them as a list.
''' </summary>
Public Class cDat
    Inherits cParam

    ' Inputs and outputs start alike; the loaders add the titles their files hold.
    Public Sub Init(ByVal bOut As Boolean)
        strParam.Clear()
    End Sub

    ' The module a title belongs to.
    Public Function GetParamName(ByVal strTitle As String) As String
        Return DatInfo.GetModFromTitle(strTitle)
    End Function
End Class
