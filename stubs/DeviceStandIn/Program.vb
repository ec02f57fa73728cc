' Runs the device stand-in: each argument is address[:port] of one device (default the two below).
Imports System.Threading

Module Program
    Sub Main(args As String())
        If args.Length = 0 Then args = {"127.0.0.1:10001", "127.0.0.2:10001"}
        For i = 0 To args.Length - 1
            Dim a = args(i).Split(":"c), d As New Device(i)
            d.Start(a(0), If(a.Length > 1, CInt(a(1)), 10001))
            Console.WriteLine(d.Product & " on " & args(i))
        Next
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
