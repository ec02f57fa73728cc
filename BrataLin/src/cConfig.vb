''' <summary>
''' The application configuration, kept in NStartup.ncfg: the product, the sampling rate and the
''' table of nLinkMax links.
''' </summary>
Public Class cConfig
    Inherits cParam

    Public Sub Init()
        Dim strZeros As String = String.Join(",", Enumerable.Repeat("0", cSys.nLinkMax).ToArray())
        Dim strBlanks As String = New String(","c, cSys.nLinkMax - 1)
        strParam.Clear()
        strParam.Add("Str_Product:" & cSys.strProduct)
        strParam.Add("Int_SamplingRate:0")
        strParam.Add("Str_LinkName:" & strBlanks)
        strParam.Add("Int_LinkEnable:" & strZeros)
        strParam.Add("Int_LinkIO:" & strZeros)
        strParam.Add("Str_LinkMod:" & strBlanks)
        For n As Integer = 1 To cSys.nLinkGrpMax
            strParam.Add("Int_LinkDev" & n & ":" & strZeros)
            strParam.Add("Int_LinkCh" & n & ":" & strZeros)
        Next
    End Sub
End Class
