''' <summary>
''' One window of the layout and the IDs of its controls.
''' </summary>
Public Class cWnd
    Inherits cParam

    Public nChildCtlID As New ArrayList

    Public Sub Init(ByVal nIdx As Integer)
        strParam.Clear()
        strParam.Add("Str_ID:" & nIdx)
        strParam.Add(strName & ":")
        nChildCtlID = New ArrayList
    End Sub
End Class
