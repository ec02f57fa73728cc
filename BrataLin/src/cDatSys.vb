''' <summary>
''' One device's system data: its name, password, the 30 program names and the channel counts.
''' </summary>
Public Class cDatSys
    Inherits cParam

    Public Sub Init(ByVal nDev As Integer)
        strParam.Clear()
        strParam.Add("Str_DevName:")
        strParam.Add("Str_Password:")
        strParam.Add("Str_ProgName:" & New String(","c, 29))
        strParam.Add("Int_ChInCount:" & cSys.nChMax)
        strParam.Add("Int_ChOutCount:" & cSys.nChMax)
    End Sub
End Class
