Imports System.Collections.Concurrent
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Runs the program's forms on one thread of their own, as the program runs them, and starts the
''' program once through Form1's Load. A message box that comes up is closed and fails the test.
''' </summary>
Public Module Ui
    Private ReadOnly queue As New BlockingCollection(Of Action)
    Private uiThread As Thread
    ' The texts of the message boxes closed in the current piece of work.
    Friend boxes As New List(Of String)

    Public Sub Run(ByVal work As Action)
        SyncLock queue
            If uiThread Is Nothing Then
                uiThread = New Thread(AddressOf Pump) With {.IsBackground = True}
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.Start()
            End If
        End SyncLock
        Dim err As Exception = Nothing
        Dim done As New ManualResetEvent(False)
        queue.Add(Sub()
                      boxes.Clear()
                      Try
                          work()
                      Catch ex As Exception
                          err = ex
                      End Try
                      If err Is Nothing AndAlso boxes.Count > 0 Then err = New Exception("Message box: " & String.Join(" | ", boxes))
                      done.Set()
                  End Sub)
        If Not done.WaitOne(120000) Then Throw New TimeoutException("The UI did not answer")
        If err IsNot Nothing Then Throw New Exception(err.ToString(), err)
    End Sub

    Private Sub Pump()
        Dim watch As New System.Windows.Forms.Timer With {.Interval = 50}
        AddHandler watch.Tick, AddressOf CloseBoxes
        watch.Start()
        For Each work In queue.GetConsumingEnumerable()
            work()
        Next
    End Sub

    Private Sub CloseBoxes(ByVal sender As Object, ByVal e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name = "MessageBoxForm" Then
                boxes.Add(String.Join(" ", f.Controls.Cast(Of Control).Select(Function(c) c.Text)))
                f.Close()
            End If
        Next
    End Sub

    ' The message boxes that came up in this piece of work, which then fail it no more.
    Public Function TakeBoxes() As Integer
        TakeBoxes = boxes.Count
        boxes.Clear()
    End Function

    ' The same, as the boxes' texts, once the watch has had time to close them.
    Public Function TakeBoxTexts() As String
        Wait(200)
        TakeBoxTexts = String.Join(" | ", boxes)
        boxes.Clear()
    End Function

    ' Lets the program's timers and queued events run for a while.
    Public Sub Wait(ByVal ms As Integer)
        Dim t As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do While DateTime.Now < t
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
    End Sub

    ' Waits until the condition holds, letting the program run; False after the time-out.
    Public Function WaitFor(ByVal cond As Func(Of Boolean), Optional ByVal ms As Integer = 20000) As Boolean
        Dim t As DateTime = DateTime.Now.AddMilliseconds(ms)
        Do Until cond()
            If DateTime.Now > t Then Return False
            Application.DoEvents()
            Thread.Sleep(5)
        Loop
        Return True
    End Function

    ' Raises a control's own handler (OnClick, OnMouseDown...) as the user's input does.
    Public Sub Fire(ByVal c As Control, ByVal name As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, New Object() {e})
    End Sub

    ' A click as the user's: the control's own OnClick.
    Public Sub Click(ByVal c As Control)
        Fire(c, "OnClick", EventArgs.Empty)
    End Sub

    ' A control of the form by name, at any depth.
    Public Function Find(ByVal f As Form, ByVal name As String) As Control
        Return f.Controls.Find(name, True)(0)
    End Function

    ' A field of a program object that only it reads, such as a strip's drawn state.
    Public Function Field(ByVal o As Object, ByVal name As String) As Object
        Return o.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(o)
    End Function

    Public Function OpenForm(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault()
    End Function
End Module
