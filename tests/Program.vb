Imports System.Reflection
Imports HAPmonitor_v2

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the program's own form as a user would: creates it as the program does, pumps its
''' message loop, raises its controls' events and answers its message boxes.
''' </summary>
Public Class Program
    Implements IDisposable

    Public ReadOnly Form As HAPmonitor_v1
    ''' <summary>Texts of the message boxes answered so far, oldest first.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>Answers for the coming message boxes, in order; OK once they run out.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    Private ReadOnly answerer As New Timer With {.Interval = 50}

    ''' <summary>Creates and shows the form, and waits until the splash has gone.</summary>
    Public Sub New()
        Form = New HAPmonitor_v1()
        AddHandler answerer.Tick, AddressOf AnswerMessageBox
        answerer.Start()
        Form.Show()
        WaitFor(Function() Not Form.PictureBox_startup.Visible, 10000)
    End Sub

    Private Sub AnswerMessageBox(sender As Object, e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If open.GetType().Name <> "MessageBoxForm" OrElse Not open.Visible Then Continue For
            Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            Messages.Add(CStr(text.GetValue(open)))
            open.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
        Next
    End Sub

    ''' <summary>Runs the message loop for the given time.</summary>
    Public Shared Sub Pump(milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>Runs the message loop until the condition holds; fails after the time out.</summary>
    Public Shared Sub WaitFor(condition As Func(Of Boolean), milliseconds As Integer)
        Dim until As Date = Now.AddMilliseconds(milliseconds)
        Do Until condition()
            If Now > until Then Throw New TimeoutException("condition not met in time")
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ''' <summary>Raises an event of a control through its protected On... method, as a user's action does.</summary>
    Public Shared Sub Raise(control As Object, onEvent As String, Optional args As EventArgs = Nothing)
        control.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).
            Invoke(control, {If(args, EventArgs.Empty)})
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        answerer.Stop()
        If Form.SerialPort1.IsOpen Then Form.SerialPort1.Close()
        Form.Dispose()
    End Sub

End Class
