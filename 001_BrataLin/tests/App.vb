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
        ' The program reads its startup files next to its executable, here the test host's, and
        ' Startup.xst from the current folder, which the first start offers to create.
        For Each strFile In IO.Directory.GetFiles(Environment.CurrentDirectory, "NStartup*")
            IO.File.Copy(strFile, IO.Path.Combine(Application.StartupPath, IO.Path.GetFileName(strFile)), True)
        Next
        If Not IO.File.Exists("Startup.xst") Then
            InitSetup()
            SaveSetupFile("Startup.xst")
        End If
        Dim answer As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler answer.Tick, Sub()
                                    Dim w As Welcome = OpenForm(Of Welcome)()
                                    If w IsNot Nothing AndAlso w.Visible Then Click(w.Design)
                                    Dim d As DemoNav = OpenForm(Of DemoNav)()
                                    If d IsNot Nothing AndAlso d.Visible Then
                                        answer.Stop()
                                        CType(d.Controls.Find("Button" & nModel, True)(0), Button).PerformClick()
                                    End If
                                End Sub
        answer.Start()
        Main().Show()
    End Sub
End Module
