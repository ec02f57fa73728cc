''' <summary>
''' One control of the layout, made by CtlNew: its type names its element in the .ncad file.
''' </summary>
Public Class cCtl
    Inherits cCtlBase

    Public strType As String

    Public Sub Init(ByVal nCtlID As Integer, ByVal strCtlType As String)
        strType = strCtlType
        SetParamRaw(0, sys.NumToStr(nCtlID))
    End Sub
End Class
