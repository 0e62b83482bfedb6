Imports System.IO
Imports System.Reflection
Imports System.Threading
Imports HAPmonitor_v2

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs the program's own form on a UI thread of its own with Application.Run, as the program
''' does, and drives it as a user would: actions and reads go to that thread through Invoke, and
''' a timer there answers the program's message boxes. It also runs the controller stand-in on its
''' serial line.
''' </summary>
Public Class Program
    Implements IDisposable

    ''' <summary>The serial line of the controller stand-in, as stubs/controller.sh links it.</summary>
    Public Shared ReadOnly Port As String = If(Environment.GetEnvironmentVariable("COM_LINK"), "/dev/ttyUSB_COM1")
    Public Shared ReadOnly Root As String = FindRoot(AppDomain.CurrentDomain.BaseDirectory)
    Private Shared standIn As Process

    Public Form As HAPmonitor_v1
    Private ReadOnly messageList As New List(Of String)
    Private ReadOnly answers As New Queue(Of DialogResult)
    Private ReadOnly uiThread As Thread
    ''' <summary>The path that the next file dialog is answered with.</summary>
    Public SaveAs As String

    ''' <summary>Starts the form on its UI thread and waits until the splash has gone.</summary>
    Public Sub New()
        Dim shown As New ManualResetEventSlim()
        uiThread = New Thread(
            Sub()
                Form = New HAPmonitor_v1()
                Dim answerer As New Windows.Forms.Timer With {.Interval = 50}
                AddHandler answerer.Tick, AddressOf AnswerMessageBox
                answerer.Start()
                AddHandler Form.Shown, Sub() shown.Set()
                Application.Run(Form)
                answerer.Dispose()
            End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.Start()
        shown.Wait(30000)
        WaitFor(Function(f) Not f.PictureBox_startup.Visible)
    End Sub

    ''' <summary>
    ''' Starts the controller stand-in with its usual registers, changed by the given "ADDR VALUE"
    ''' lines, then the program; picks the stand-in's port and presses 接続.
    ''' </summary>
    Public Shared Function Connected(ParamArray changes() As String) As Program
        StartController(changes)
        Dim app As New Program()
        app.Do(Sub(f)
                   f.ComboBox_comport.SelectedItem = Port
                   f.Button_COMconnect.PerformClick()
               End Sub)
        Return app
    End Function

    Public Shared Sub StartController(ParamArray changes() As String)
        StopController()
        Dim data As String = Path.Combine(Path.GetTempPath(), $"hapmonitor-registers-{Process.GetCurrentProcess().Id}.txt")
        File.WriteAllLines(data, File.ReadAllLines(Path.Combine(Root, "stubs/Controller/registers.txt")).Concat(changes))
        standIn = Process.Start(New ProcessStartInfo("bash", $"""{Root}/stubs/controller.sh"" ""{data}""") With {.UseShellExecute = False})
        Dim until As Date = Now.AddSeconds(10)
        Do Until File.Exists(Port) OrElse Now > until
            Thread.Sleep(20)
        Loop
    End Sub

    Public Shared Sub StopController()
        If standIn Is Nothing Then Return
        ' SIGTERM lets socat remove the link.
        Process.Start("kill", standIn.Id.ToString()).WaitForExit()
        standIn.WaitForExit()
        standIn = Nothing
    End Sub

    Private Shared Function FindRoot(folder As String) As String
        Do Until Directory.Exists(Path.Combine(folder, "stubs"))
            folder = Path.GetDirectoryName(folder.TrimEnd("/"c))
        Loop
        Return folder
    End Function

    Private Sub AnswerMessageBox(sender As Object, e As EventArgs)
        For Each open As Form In Application.OpenForms.Cast(Of Form).ToList()
            If open.GetType().Name = "DialogForm" AndAlso open.Visible AndAlso SaveAs IsNot Nothing Then
                Dim dialog As Object = open.GetType().GetField("owner", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(open)
                CType(GetType(FileDialog).GetField("fileNameComboBox", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog), ComboBox).Text = SaveAs
                SaveAs = Nothing
                CType(GetType(FileDialog).GetField("openSaveButton", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog), Button).PerformClick()
            End If
            If open.GetType().Name <> "MessageBoxForm" OrElse Not open.Visible Then Continue For
            Dim text As FieldInfo = open.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
            SyncLock messageList
                messageList.Add(CStr(text.GetValue(open)))
                open.DialogResult = If(answers.Count > 0, answers.Dequeue(), DialogResult.OK)
            End SyncLock
        Next
    End Sub

    ''' <summary>Texts of the message boxes answered so far, oldest first.</summary>
    Public ReadOnly Property Messages As List(Of String)
        Get
            SyncLock messageList
                Return messageList.ToList()
            End SyncLock
        End Get
    End Property

    ''' <summary>Answers the coming message boxes in this order; OK once they run out.</summary>
    Public Sub Answer(ParamArray results() As DialogResult)
        SyncLock messageList
            For Each result In results
                answers.Enqueue(result)
            Next
        End SyncLock
    End Sub

    ''' <summary>Runs a user's action on the UI thread and waits for it to end.</summary>
    Public Sub [Do](action As Action(Of HAPmonitor_v1))
        Form.Invoke(action, Form)
    End Sub

    ''' <summary>Reads something off the form on the UI thread.</summary>
    Public Function Read(Of T)(reader As Func(Of HAPmonitor_v1, T)) As T
        Return CType(Form.Invoke(reader, Form), T)
    End Function

    ''' <summary>Waits until the condition holds on the form; fails after the time out.</summary>
    Public Sub WaitFor(condition As Func(Of HAPmonitor_v1, Boolean), Optional seconds As Integer = 30)
        Dim until As Date = Now.AddSeconds(seconds)
        Do Until Read(condition)
            If Now > until Then Throw New TimeoutException("condition not met in time")
            Thread.Sleep(50)
        Loop
    End Sub

    ''' <summary>Lets the program run on for the given seconds.</summary>
    Public Shared Sub Pump(app As Program, seconds As Integer)
        Thread.Sleep(seconds * 1000)
        app.Read(Function(f) f.Visible)
    End Sub

    ''' <summary>Brings the pages that hold the control to the front, outer page first, as a user does.</summary>
    Public Shared Sub Show(control As Control)
        Dim pages As New List(Of TabPage)
        Dim parent As Control = control.Parent
        Do While parent IsNot Nothing
            If TypeOf parent Is TabPage Then pages.Insert(0, CType(parent, TabPage))
            parent = parent.Parent
        Loop
        For Each page In pages
            CType(page.Parent, TabControl).SelectedTab = page
        Next
    End Sub

    ''' <summary>Brings the button to the front and clicks it.</summary>
    Public Shared Sub Press(button As Button)
        Show(button)
        button.PerformClick()
    End Sub

    ''' <summary>Raises an event of a control through its protected On... method, as a user's action does.</summary>
    Public Shared Sub Raise(control As Object, onEvent As String, Optional args As EventArgs = Nothing)
        control.GetType().GetMethod(onEvent, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).
            Invoke(control, {If(args, EventArgs.Empty)})
    End Sub

    ''' <summary>Closes the window, confirming with Yes, and stops the stand-in.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        SyncLock messageList
            answers.Clear()
            answers.Enqueue(DialogResult.Yes)
        End SyncLock
        If Form.IsHandleCreated Then Form.BeginInvoke(New Action(AddressOf Form.Close))
        uiThread.Join(30000)
        StopController()
    End Sub

End Class
