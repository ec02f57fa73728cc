Public Class DataTests
    ' The XML loaders and savers reach the settings through the shared "Title:Value" model.
    <Fact>
    Public Sub ListValuesKeepTheirEntriesAndReadMissingAsMinusOne()
        Dim d As New cDat
        d.Init(False)
        d.SetParamInt("Int_EQF0", 700, 2)
        Assert.Equal("Int_EQF0:-1,-1,700", d.strParam(0))
        Assert.Equal(3, d.GetParamCount("Int_EQF0"))
        Assert.Equal(700, d.GetParamInt("Int_EQF0", 2))
        Assert.Equal(-1, d.GetParamInt("Int_EQF0", 5))
        Assert.Equal(-1, d.GetParamInt("Int_LVL0"))
        Assert.Equal("EQF0", d.GetParamName("Int_EQF0"))
    End Sub
End Class
