''' <summary>
''' The model the data classes share: strParam holds "Title:Value" strings. Titles have the forms
''' Int_..., Str_... and Dbl_..., and a value can be a list whose entries are separated by commas.
''' A title or entry that is not there reads as -1 (Int), 0 (Dbl) or "" (Str).
''' </summary>
Public MustInherit Class cParam
    Public strParam As New ArrayList

    Public Function GetParamIdx(ByVal strTitle As String) As Integer
        For nIdx As Integer = 0 To strParam.Count - 1
            If GetParamTitle(nIdx) = strTitle Then Return nIdx
        Next
        Return -1
    End Function

    Public Function GetParamTitle(ByVal nIdx As Integer) As String
        Dim str As String = strParam(nIdx)
        Return str.Substring(0, str.IndexOf(":"))
    End Function

    Public Function GetParamRaw(ByVal nIdx As Integer) As String
        Dim str As String = strParam(nIdx)
        Return str.Substring(str.IndexOf(":") + 1)
    End Function

    Public Sub SetParamRaw(ByVal nIdx As Integer, ByVal strValue As String)
        strParam(nIdx) = GetParamTitle(nIdx) & ":" & strValue
    End Sub

    Public Function GetParamStrArray(ByVal strTitle As String) As ArrayList
        Dim nIdx As Integer = GetParamIdx(strTitle)
        If nIdx < 0 OrElse GetParamRaw(nIdx) = "" Then Return New ArrayList
        Return New ArrayList(GetParamRaw(nIdx).Split(","c))
    End Function

    Public Function GetParamCount(ByVal strTitle As String) As Integer
        Return GetParamStrArray(strTitle).Count
    End Function

    Public Function GetParamStr(ByVal strTitle As String, Optional ByVal n As Integer = 0) As String
        Dim aList As ArrayList = GetParamStrArray(strTitle)
        If n < 0 Or n >= aList.Count Then Return ""
        Return aList(n)
    End Function

    Public Function GetParamInt(ByVal strTitle As String, Optional ByVal n As Integer = 0) As Integer
        Dim aList As ArrayList = GetParamStrArray(strTitle)
        If n < 0 Or n >= aList.Count Then Return -1
        Return sys.StrToInt32(aList(n))
    End Function

    Public Function GetParamDbl(ByVal strTitle As String) As Double
        Return sys.StrToDouble(GetParamStr(strTitle))
    End Function

    Public Sub SetParamStr(ByVal strTitle As String, ByVal str As String, Optional ByVal n As Integer = 0)
        SetParamItem(strTitle, str, n, "")
    End Sub

    Public Sub SetParamInt(ByVal strTitle As String, ByVal nVal As Integer, Optional ByVal n As Integer = 0)
        SetParamItem(strTitle, sys.NumToStr(nVal), n, "-1")
    End Sub

    ' Sets entry n of a title, adding the title and filling the entries before n as needed.
    Private Sub SetParamItem(ByVal strTitle As String, ByVal str As String, ByVal n As Integer, ByVal strFill As String)
        Dim nIdx As Integer = GetParamIdx(strTitle)
        If nIdx < 0 Then
            strParam.Add(strTitle & ":")
            nIdx = strParam.Count - 1
        End If
        Dim aList As ArrayList = GetParamStrArray(strTitle)
        Do While aList.Count <= n
            aList.Add(strFill)
        Loop
        aList(n) = str
        SetParamRaw(nIdx, String.Join(",", CType(aList.ToArray(GetType(String)), String())))
    End Sub
End Class
