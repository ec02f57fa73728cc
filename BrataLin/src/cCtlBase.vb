''' <summary>
''' A control's definition: its ID, module and target (link, device, IO, channel, aux). A
''' negative target follows the caller's target.
''' </summary>
Public Class cCtlBase
    Inherits cParam

    Public Sub New()
        strParam.Add("Str_ID:")
        strParam.Add("Str_Module:" & cSys.strNone)
        strParam.Add("Int_TargetLink:-1")
        strParam.Add(strTargetDev & ":-1")
        strParam.Add(strTargetIO & ":-1")
        strParam.Add(strTargetCh & ":-1")
        strParam.Add(strTargetAux & ":-1")
        strParam.Add(strName & ":")
    End Sub

    ' The control's value at the target, in user units when bUsr is set; nDef gets the default.
    Public Function DatGetStr(ByRef nDef As Integer, ByVal nTarget As ArrayList, ByVal bUsr As Boolean) As String
        Dim strTitle As String = DatInfo.GetTitleFromMod(GetParamStr("Str_Module"))
        nDef = ModDatDefault(GetParamStr("Str_Module"))
        If bUsr Then Return CStr(DatGetUsr(strTitle, nTarget))
        Return CStr(DatGet(strTitle, nTarget))
    End Function
End Class
