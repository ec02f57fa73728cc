''' <summary>
''' One module of NStartup.nmod: its 4-character name (Str_Module), whether it is sent
''' (Int_CommControl), its data sections with their ranges and steps, its default and selections.
''' The loader adds every field it finds.
''' </summary>
Public Class Moduc
    Inherits cParam

    Public Sub Init(ByVal nIdx As Integer)
        strParam.Clear()
    End Sub
End Class
