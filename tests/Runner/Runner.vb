' Test helper: runs the program in a process of its own, for the tests in which the program ends its own process
' (Exit, the control centre's terminate, a district/year not on file) or signs on as another user.
' Usage: VELLADEX.TestRunner SCENARIO PORT SID PRINTDIR; it reports on standard output.
Imports System.Threading

Module Runner

    Function Main(ByVal args() As String) As Integer
        ' Mono's finalizers now and then crash on the program's windows while the process shuts
        ' down; the process ends at once with its exit code instead.
        AddHandler AppDomain.CurrentDomain.ProcessExit, Sub(sender, e)
                                                            Console.Out.Flush()
                                                            App.EndProcess(Environment.ExitCode)
                                                        End Sub
        Dim code As Integer = Run(args)
        ' Leaving would abort the program's UI thread, which its own handler answers with a message box.
        RemoveHandler Application.ThreadException, AddressOf TELTANORSystem.TELTANORNetBase.TELTANORExceptionManager.TELTANORThreadExceptionHandler
        AddHandler Application.ThreadException, Sub(sender, e)
                                                 End Sub
        Environment.Exit(code)
        Return code
    End Function

    Private Function Run(ByVal args() As String) As Integer
        Dim scenario As String = args(0)
        App.Launch(CInt(args(1)), args(2), args(3))
        If scenario = "baddistrict" Then
            ' The message comes before any window; the program then ends without one.
            Dim box As Form = Nothing
            Do While box Is Nothing
                Thread.Sleep(200)
                box = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
            Loop
            Thread.Sleep(500)
            Console.WriteLine("message: " & CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).GetValue(box)))
            box.Invoke(Sub() box.DialogResult = DialogResult.OK)
            Thread.Sleep(2000)
            Console.WriteLine("main window: " & (EntryPoint._frmMain.IsHandleCreated AndAlso EntryPoint._frmMain.Visible))
            Return 0
        End If
        App.WaitForMainWindow()
        Dim window As frmMain = EntryPoint._frmMain
        Select Case scenario
            Case "rights"
                Console.WriteLine("add=" & OnUi(Function() window.tsbAdd.Enabled) & " change=" & OnUi(Function() window.tsbChange.Enabled) &
                                  " delete=" & OnUi(Function() window.tsbDelete.Enabled) & " inspect=" & OnUi(Function() window.tsbInspect.Enabled))
                Console.WriteLine("filters=" & OnUi(Function() window.ARS010qdteFromDate.DateOnScreen.ToString("yyyyMMdd") & " " & window.ARS010qactAccount.ClipText & " " & window.ARS020qdteFromDate.DateOnScreen.ToString("yyyyMMdd")))
                Return 0
            Case "exit", "clearexit"
                Console.WriteLine("start tab " & OnUi(Function() window.SSTMain.SelectedIndex))
                OnUi(Sub()
                         window.ARS010qgrdSetUp.Columns(1).DisplayIndex = 0
                         If scenario = "clearexit" Then window.mnuClearSettings.PerformClick()
                     End Sub)
                Thread.Sleep(1000)
                Console.WriteLine("place " & OnUi(Function() window.Left & "," & window.Top))
                Console.WriteLine("column1 " & OnUi(Function() window.ARS010qgrdSetUp.Columns(1).DisplayIndex))
                Post(Sub() window.mnuExit.PerformClick())
            Case "terminate"
                Console.WriteLine("ready")
        End Select
        ' The program ends the process itself; this is only reached when it does not.
        Thread.Sleep(60000)
        Return 3
    End Function

End Module
