' A plain stand-in for the hardware device (an audio DSP mixer) the program drives, for running the
' program here. It listens on loopback TCP, keeps the device's state and answers every frame from it.
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports System.Threading

Public Class Device
    Public Product As String, InCount As Integer, OutCount As Integer = 8, SampleRate As Integer, Version As String = "1.00"
    Public DevNum As Integer
    ' Module values and device settings: key cmd & Chr(io+32) & Chr(ch+32) & Chr(aux+32).
    Public Store As New Dictionary(Of String, Integer)
    Public SlotStore(29) As Dictionary(Of String, Integer), SlotName(29)() As Integer
    ' Names are indexes into " A-Z0-9a-z" (0 = space), as the program sends them.
    Public PendingName(11) As Integer, DevName(15) As Integer, Password(3) As Integer, Locks(19) As Integer
    Private listener As TcpListener, clients As New List(Of TcpClient)

    Public Sub New(Optional nDev As Integer = 0)
        DevNum = nDev
        If nDev = 0 Then Product = "NAV8802" : InCount = 8 Else Product = "NAV480" : InCount = 4
        For i = 0 To 29
            SlotStore(i) = New Dictionary(Of String, Integer)
            SlotName(i) = New Integer(11) {}
        Next
    End Sub

    Public Sub Start(address As String, port As Integer)
        listener = New TcpListener(IPAddress.Parse(address), port)
        listener.Start()
        Dim t As New Thread(AddressOf AcceptLoop) With {.IsBackground = True}
        t.Start()
    End Sub

    Public Sub [Stop]()
        listener.Stop()
        SyncLock clients
            For Each c In clients : c.Close() : Next
        End SyncLock
    End Sub

    Private Sub AcceptLoop()
        Try
            Do
                Dim c = listener.AcceptTcpClient()
                SyncLock clients : clients.Add(c) : End SyncLock
                Dim t As New Thread(AddressOf Serve) With {.IsBackground = True}
                t.Start(c)
            Loop
        Catch
        End Try
    End Sub

    Private Sub Serve(c As Object)
        Dim s = CType(c, TcpClient).GetStream(), buf(4095) As Byte, fr As New List(Of Byte), n As Integer
        Try
            Do
                n = s.Read(buf, 0, buf.Length)
                If n = 0 Then Exit Do
                For i = 0 To n - 1
                    If buf(i) = 1 Then fr.Clear()
                    fr.Add(buf(i))
                    If buf(i) = 2 Then
                        Dim r = Answer(fr.ToArray())
                        s.Write(r, 0, r.Length)
                        fr.Clear()
                    End If
                Next
            Loop
        Catch
        End Try
    End Sub

    ' In: 1, "%" write or "$" read, 127, records (3+cmd, 8..12+field, 16..30+data, 31), checksum, 2.
    ' Out: one or more frames 1, "%", dev+32, records, checksum, 2.
    Public Function Answer(f As Byte()) As Byte()
        Dim frames As New List(Of Byte), records As New List(Of Byte), cmd = "", dv = DevNum, io = 0, ch = 0, aux = 0, dat = -1, i = 3
        SyncLock Me
            Try
                Do While i < f.Length - 2
                    Dim t = f(i) : i += 1
                    Select Case t
                        Case 3 : cmd = Encoding.ASCII.GetString(f, i, 4) : i += 4
                        Case 8 : dv = f(i) - 32 : i += 1
                        Case 9 : io = f(i) - 32 : i += 1
                        Case 10 : ch = f(i) - 32 : i += 1
                        Case 11 : aux = f(i) - 32 : i += 1
                        Case 12 : i += 1
                        Case 16 To 30
                            dat = 0
                            For k = 0 To t - 16 : dat = dat * 96 + f(i) - 32 : i += 1 : Next
                        Case 31
                            Record(frames, records, f(1) = 37, dv, cmd, io, ch, aux, dat)
                            dat = -1
                    End Select
                Loop
            Catch
            End Try
        End SyncLock
        If records.Count = 0 And frames.Count = 0 Then Rec(records, cmd, 0, 0, 0, -1)
        If records.Count > 0 Then frames.InsertRange(0, Frame(dv, records))
        Return frames.ToArray()
    End Function

    Private Sub Record(frames As List(Of Byte), records As List(Of Byte), wr As Boolean, dv As Integer, cmd As String, io As Integer, ch As Integer, aux As Integer, dat As Integer)
        If cmd = "%SU0" Then
            UpSync(frames, dv)
        ElseIf cmd = "MTR0" Then
            For io = 0 To 1
                For ch = 0 To 7 : Rec(records, cmd, io, ch, 0, Meter(io, ch)) : Next
            Next
        ElseIf cmd = "CME0" Then
            Rec(records, cmd, io, ch, aux, Meter(io, ch) \ 4)
        ElseIf Not wr Then
            Rec(records, cmd, io, ch, aux, Value(cmd, io, ch, aux))
        Else
            If dat >= 0 Then
                Select Case cmd
                    Case "%PR0" : If dat < 30 Then Store = New Dictionary(Of String, Integer)(SlotStore(dat))
                    Case "%PS0" : If dat < 30 Then SlotStore(dat) = New Dictionary(Of String, Integer)(Store) : SlotName(dat) = PendingName.Clone()
                    Case "%PN0" : PendingName(aux) = dat
                    Case "%ND0" : DevName(aux) = dat
                    Case "%LP0" : Password(aux) = dat
                    Case "%LK0" : Locks(aux) = dat
                    Case Else
                        If cmd.Length = 4 And (cmd(0) <> "%" Or InStr("%DGO%MP0%DI0%EN0%nD0%XP0", cmd) > 0) Then Store(Key(cmd, io, ch, aux)) = dat
                End Select
            End If
            Rec(records, cmd, io, ch, aux, dat)
        End If
    End Sub

    Private Function Value(cmd As String, io As Integer, ch As Integer, aux As Integer) As Integer
        Select Case cmd
            Case "%nI0" : Return InCount
            Case "%nO0" : Return OutCount
            Case "%SR0" : Return SampleRate
            Case "%PN0" : Return SlotName(ch)(aux)
            Case "%ND0" : Return DevName(aux)
            Case "%LP0" : Return Password(aux)
            Case "%LK0" : Return Locks(aux)
        End Select
        Dim v As Integer
        Store.TryGetValue(Key(cmd, io, ch, aux), v)
        Return v
    End Function

    ' Meters 0..255: a triangle wave in time, shifted per channel and by the stored level.
    Private Function Meter(io As Integer, ch As Integer) As Integer
        Dim p = (Environment.TickCount \ 8 + 40 * ch + 20 * io + Value("LVL0", io, ch, 0)) And 511
        Return If(p < 256, p, 511 - p)
    End Function

    ' Identification, names, password, locks and stored values, one frame each; the last is %SU0.
    Private Sub UpSync(frames As List(Of Byte), dv As Integer)
        Dim records As New List(Of Byte), last = ""
        Rec(records, "%nI0", 0, 0, 0, InCount) : Rec(records, "%nO0", 0, 0, 0, OutCount) : Rec(records, "%SR0", 0, 0, 0, SampleRate)
        frames.AddRange(Frame(dv, records))
        For Each s In {"%NP0" & Product, "%NV0" & Version}
            records.Clear()
            For Each c In s.Substring(4) : Rec(records, s.Substring(0, 4), 0, 0, 0, AscW(c)) : Next
            frames.AddRange(Frame(dv, records))
        Next
        Names(frames, dv, "%ND0", 0, DevName)
        For k = 0 To 29 : Names(frames, dv, "%PN0", k, SlotName(k)) : Next
        Names(frames, dv, "%LP0", 0, Password)
        Names(frames, dv, "%LK0", 0, Locks)
        records.Clear()
        For Each k In Store.Keys.OrderBy(Function(x) x, StringComparer.Ordinal)
            If records.Count > 0 And k.Substring(0, 4) <> last Then frames.AddRange(Frame(dv, records)) : records.Clear()
            last = k.Substring(0, 4)
            Rec(records, last, AscW(k(4)) - 32, AscW(k(5)) - 32, AscW(k(6)) - 32, Store(k))
        Next
        If records.Count > 0 Then frames.AddRange(Frame(dv, records)) : records.Clear()
        Rec(records, "%SU0", 0, 0, 0, -1) : records.Add(31)
        frames.AddRange(Frame(dv, records))
    End Sub

    Private Sub Names(frames As List(Of Byte), dv As Integer, cmd As String, ch As Integer, a As Integer())
        Dim records As New List(Of Byte)
        For k = 0 To a.Length - 1 : Rec(records, cmd, 0, ch, k, a(k)) : Next
        frames.AddRange(Frame(dv, records))
    End Sub

    Private Function Key(cmd As String, io As Integer, ch As Integer, aux As Integer) As String
        Return cmd & ChrW(io + 32) & ChrW(ch + 32) & ChrW(aux + 32)
    End Function

    ' A record: command, io, ch, aux, then the value as base-96 digits (each +32, tag 16 + digits - 1)
    ' and 31; with no value (v < 0) only the command and fields, which the program does not apply.
    Private Sub Rec(records As List(Of Byte), cmd As String, io As Integer, ch As Integer, aux As Integer, v As Integer)
        records.Add(3) : records.AddRange(Encoding.ASCII.GetBytes(cmd.PadRight(4)))
        records.AddRange(New Byte() {9, io + 32, 10, ch + 32, 11, aux + 32})
        If v < 0 Then Return
        Dim d As New List(Of Byte)
        Do : d.Insert(0, v Mod 96 + 32) : v \= 96 : Loop While v > 0
        records.Add(15 + d.Count) : records.AddRange(d) : records.Add(31)
    End Sub

    ' Checksum: (sum of the bytes before it And 255) Mod 96 + 32, placed before the closing 2.
    Private Function Frame(dv As Integer, records As List(Of Byte)) As Byte()
        Dim f As New List(Of Byte) From {1, 37, dv + 32}
        f.AddRange(records)
        Dim sum = f.Sum(Function(x) CInt(x))
        f.Add((sum And 255) Mod 96 + 32) : f.Add(2)
        Return f.ToArray()
    End Function
End Class
