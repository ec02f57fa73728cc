''' <summary>
''' Starts the program once, as a user does: Form1's Load shows Welcome, Design opens DemoNav and a
''' model button opens the main view.
''' </summary>
Public Module App
    Public Function Main() As Form1
        Return Forms.Form1
    End Function

    ' The program's default form instances, as its modules reach them.
    Friend Function Forms() As BrataLin.My.MyProject.MyForms
        Return BrataLin.My.MyProject.Forms
    End Function

    ' Starts in design mode with DemoNav's model button (1 NAV240 ... 5 NAV8802); once only.
    Public Sub StartDesign(Optional ByVal nModel As Integer = 5)
        If Main().Visible Then Return
        Start(Function()
                  Dim w As Welcome = OpenForm(Of Welcome)()
                  If w IsNot Nothing AndAlso w.Visible Then Click(w.Design)
                  Dim d As DemoNav = OpenForm(Of DemoNav)()
                  If d Is Nothing OrElse Not d.Visible Then Return False
                  CType(d.Controls.Find("Button" & nModel, True)(0), Button).PerformClick()
                  Return True
              End Function)
    End Sub

    ' Types an address into Setup's four fields of one device, first field first (TextBox128 down to
    ' 125 is device 1); the key's release enables Connect.
    Public Sub Address(ByVal s As Setup, ByVal nFirst As Integer, ByVal strIP As String)
        Dim p() As String = strIP.Split("."c)
        For i As Integer = 0 To 3
            s.Controls.Find("TextBox" & (nFirst - i), True)(0).Text = p(i)
        Next
        Fire(s.Controls.Find("TextBox" & (nFirst - 3), True)(0), "OnKeyUp", New KeyEventArgs(Keys.D1))
    End Sub

    ' Starts the program; until it returns True, answer takes the user's part in the start's windows
    ' every 50 ms, never while it is still running. Returns when Form1's Load is done.
    Public Sub Start(ByVal answer As Func(Of Boolean))
        ' The program reads its startup files next to its executable, here the test host's, and
        ' Startup.xst from the current folder, which the first start offers to create.
        For Each strFile In IO.Directory.GetFiles(Environment.CurrentDirectory, "NStartup*")
            IO.File.Copy(strFile, IO.Path.Combine(Application.StartupPath, IO.Path.GetFileName(strFile)), True)
        Next
        If Not IO.File.Exists("Startup.xst") Then
            InitSetup()
            SaveSetupFile("Startup.xst")
        End If
        Dim t As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               t.Stop()
                               If Not answer() Then t.Start()
                           End Sub
        t.Start()
        Main().Show()
    End Sub
End Module
