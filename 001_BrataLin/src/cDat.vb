''' <summary>
''' The audio parameters of one device, IO and channel, one title a module ("Int_LVL0"); a
''' module with several values (EQ bands, mix sources) keeps them as a list.
''' </summary>
Public Class cDat
    Inherits cParam

    Public bOutput As Boolean

    Public Sub Init(ByVal bOut As Boolean)
        bOutput = bOut
        strParam.Clear()
    End Sub

    ' The module a title belongs to.
    Public Function GetParamName(ByVal strTitle As String) As String
        Return DatInfo.GetModFromTitle(strTitle)
    End Function
End Class
