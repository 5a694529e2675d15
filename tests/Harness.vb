' Test helpers: the server stand-in on loopback with a fresh copy of its seed data, and the program
' started through EntryPoint.main on one UI thread of its own, as a user starts it.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Reflection
Imports System.Threading

Public Class ServerProcess
    Implements IDisposable

    Public ReadOnly Port As Integer
    Public ReadOnly WorkDir As String
    Private ReadOnly _process As Process

    Public Sub New()
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Port = CType(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        WorkDir = Path.Combine(Path.GetTempPath(), "velladex-test-" & Guid.NewGuid.ToString("N"))
        Dim info As New ProcessStartInfo("sh", "-c ""exec mono '" & RepoPath("stubs/TELTANORServer/bin/Debug/net48/TELTANORServer.exe") & "' " & Port & " '" & WorkDir & "' > '" & WorkDir & ".log' 2>&1""")
        info.UseShellExecute = False
        info.RedirectStandardInput = True
        _process = Process.Start(info)
        Dim deadline As Date = Now.AddSeconds(30)
        Do
            Try
                Using client As New TcpClient("127.0.0.1", Port)
                End Using
                Exit Do
            Catch ex As SocketException
                If Now > deadline Then Throw
                Thread.Sleep(200)
            End Try
        Loop
    End Sub

    ''' <summary>Types a line on the server's console (reload, terminate ...).</summary>
    Public Sub ConsoleCommand(ByVal line As String)
        _process.StandardInput.WriteLine(line)
        _process.StandardInput.Flush()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not _process.HasExited Then _process.Kill()
    End Sub

    Public Shared Function RepoPath(ByVal relative As String) As String
        Dim folder As String = Path.GetDirectoryName(GetType(ServerProcess).Assembly.Location)
        Do Until File.Exists(Path.Combine(folder, "VELLADEX.slnx"))
            folder = Path.GetDirectoryName(folder.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return Path.Combine(folder, relative)
    End Function

End Class

''' <summary>
''' The program, started once for the whole test run (closing its main window ends the process, so
''' no test closes it). Tests act on its windows through OnUi; an action that opens a modal window
''' goes through Post, and the test then waits for that window.
''' </summary>
Public Module App

    Private ReadOnly _lock As New Object
    Private _server As ServerProcess

    Public ReadOnly Property Server As ServerProcess
        Get
            Start()
            Return _server
        End Get
    End Property

    Public ReadOnly Property Main As frmMain
        Get
            If EntryPoint._frmMain Is Nothing Then Start()
            Return EntryPoint._frmMain
        End Get
    End Property

    Public Sub Start()
        SyncLock _lock
            If _server IsNot Nothing Then Exit Sub
            _server = New ServerProcess()
            AddHandler AppDomain.CurrentDomain.ProcessExit, AddressOf StopProgram
            Launch(_server.Port, "A1B2C3D4", Path.Combine(_server.WorkDir, "print"))
            WaitForMainWindow()
        End SyncLock
    End Sub

    ''' <summary>
    ''' At the end of the run the runner aborts the program's UI thread; the program's own handler
    ''' would answer that with a message box, so a silent one takes its place.
    ''' </summary>
    Private Sub StopProgram(ByVal sender As Object, ByVal e As EventArgs)
        RemoveHandler Application.ThreadException, AddressOf TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.TELTANORThreadExceptionHandler
        AddHandler Application.ThreadException, Sub(s, args)
                                                 End Sub
        _server.Dispose()
        ' Mono's shutdown would wait for ever on the program's UI thread, which sits in the X11 loop.
        Console.Out.Flush()
        EndProcess(Environment.ExitCode)
    End Sub

    Friend Declare Sub EndProcess Lib "libc" Alias "_exit" (ByVal code As Integer)

    ''' <summary>Starts the program as a user does, signed on with the session id given.</summary>
    Public Sub Launch(ByVal port As Integer, ByVal sid As String, ByVal printDir As String)
        Dim args() As String = {"SERVER=127.0.0.1,", "PORT=" & port & ",", "SID=" & sid & ",", "PRINTDIR=" & printDir}
        ' The wait's deadline is taken here, before the program's thread starts: Mono can deadlock when
        ' two threads first set up the culture's comparer at once (Now here, the program's start there).
        _mainWindowDeadline = Now.AddSeconds(90)
        Dim ui As New Thread(Sub() EntryPoint.main(args))
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
    End Sub

    Private _mainWindowDeadline As Date

    Public Sub WaitForMainWindow()
        Dim deadline As Date = _mainWindowDeadline
        Do Until EntryPoint._frmMain IsNot Nothing AndAlso LoadHasRun(EntryPoint._frmMain) AndAlso
                 CBool(EntryPoint._frmMain.Invoke(Function() EntryPoint._frmMain.Visible)) AndAlso Not String.IsNullOrEmpty(__ARSCTLDiNo)
            If Now > deadline Then Throw New TimeoutException("the main window did not open")
            Thread.Sleep(200)
        Loop
    End Sub

    Public Function OnUi(Of T)(ByVal f As Func(Of T)) As T
        Return CType(Main.Invoke(f), T)
    End Function

    Public Sub OnUi(ByVal a As Action)
        Main.Invoke(a)
    End Sub

    Public Sub Post(ByVal a As Action)
        Main.BeginInvoke(a)
    End Sub

    Public Function OpenForm(Of T As Form)() As T
        Return OnUi(Function() Application.OpenForms.OfType(Of T)().LastOrDefault())
    End Function

    Public Function WaitForForm(Of T As Form)(Optional ByVal seconds As Integer = 30) As T
        Dim form As T = Nothing
        WaitUntil(Function()
                      form = Application.OpenForms.OfType(Of T)().LastOrDefault()
                      Return form IsNot Nothing AndAlso form.Visible
                  End Function, seconds)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until LoadHasRun(form)
            If Now > deadline Then Throw New TimeoutException(GetType(T).Name & " did not finish loading")
            Thread.Sleep(100)
        Loop
        Return form
    End Function

    ''' <summary>
    ''' Mono runs a form's Load while it creates the window handle, and only afterwards marks the
    ''' UI thread as the form's own; until then Invoke runs on the caller's thread, and a form that
    ''' waits on the server in Load already shows as Visible. Asked from a test's thread.
    ''' </summary>
    Private Function LoadHasRun(ByVal form As Form) As Boolean
        Return form.IsHandleCreated AndAlso form.InvokeRequired
    End Function

    ''' <summary>Waits on the UI thread's terms until the condition holds.</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal seconds As Integer = 30)
        Dim deadline As Date = Now.AddSeconds(seconds)
        Do Until OnUi(condition)
            If Now > deadline Then Throw New TimeoutException("condition not met in " & seconds & " s")
            Thread.Sleep(100)
        Loop
    End Sub

    ''' <summary>Waits for a message box, answers it and returns its text.</summary>
    Public Function AnswerMessage(Optional ByVal answer As DialogResult = DialogResult.OK, Optional ByVal seconds As Integer = 30) As String
        Dim box As Form = Nothing
        WaitUntil(Function()
                      box = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible)
                      Return box IsNot Nothing
                  End Function, seconds)
        Dim text As String = CStr(box.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(box))
        OnUi(Sub() box.DialogResult = answer)
        WaitUntil(Function() Not box.Visible)
        Return text
    End Function

    ''' <summary>
    ''' A click on a toolbar button as the mouse gives it: the forms dispatch toolbar commands in
    ''' ItemClicked, which Mono's PerformClick does not raise.
    ''' </summary>
    Public Sub ClickTool(ByVal item As ToolStripItem)
        Dim raise As MethodInfo = GetType(ToolStrip).GetMethod("OnItemClicked", BindingFlags.Instance Or BindingFlags.NonPublic)
        Post(Sub() raise.Invoke(item.Owner, New Object() {New ToolStripItemClickedEventArgs(item)}))
    End Sub

    ''' <summary>
    ''' A key as the keyboard gives it to a control: the key-down first goes through the command keys
    ''' of the control and its window (the menu shortcuts among them), then to the control itself.
    ''' </summary>
    Public Sub PressKey(ByVal target As Control, ByVal key As Keys)
        Post(Sub()
                 Dim msg As Message = Message.Create(target.Handle, &H100, New IntPtr(key), IntPtr.Zero)
                 If target.PreProcessControlMessage(msg) <> PreProcessControlState.MessageProcessed Then Dispatch(target, msg)
             End Sub)
    End Sub

    ''' <summary>Characters typed into a control, each as the keyboard's WM_CHAR.</summary>
    Public Sub TypeText(ByVal target As Control, ByVal text As String)
        OnUi(Sub()
                 For Each c As Char In text
                     Dispatch(target, Message.Create(target.Handle, &H102, New IntPtr(AscW(c)), IntPtr.Zero))
                 Next
             End Sub)
    End Sub

    Private Sub Dispatch(ByVal target As Control, ByVal msg As Message)
        GetType(Control).GetMethod("WndProc", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, New Object() {msg})
    End Sub

    ''' <summary>Whether a saved screen print shows more than one colour (a blank one is flat).</summary>
    Public Function ShowsMoreThanOneColour(ByVal png As String) As Boolean
        Using image As New Bitmap(png)
            For y As Integer = 0 To image.Height - 1 Step 4
                For x As Integer = 0 To image.Width - 1 Step 4
                    If image.GetPixel(x, y) <> image.GetPixel(0, 0) Then Return True
                Next
            Next
        End Using
        Return False
    End Function

    ''' <summary>Closes whatever a failed test left open over the main window.</summary>
    Public Sub CloseDialogs()
        For attempt As Integer = 1 To 10
            Dim open As List(Of Form) = OnUi(Function() Application.OpenForms.Cast(Of Form)().Where(Function(f) f IsNot Main AndAlso f.Visible).ToList())
            If open.Count = 0 Then Exit Sub
            Dim top As Form = open.Last()
            Post(Sub()
                     If top.GetType().Name = "MessageBoxForm" Then
                         top.DialogResult = DialogResult.No
                     ElseIf top.Modal Then
                         top.DialogResult = DialogResult.Cancel
                     Else
                         top.Close()
                     End If
                 End Sub)
            Thread.Sleep(300)
        Next
    End Sub


End Module
