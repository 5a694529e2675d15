' Stand-in for the maker's client framework: the client side of the connection to the application server
' (TELTANORSocketProxy), speaking the wire format of WireFormat.vb, and the hand-over of server messages
' to the UI thread.
Imports System.Net.Sockets
Imports System.Threading

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>
    ''' The TCP connection to SERVER:PORT. SendCommand writes a request and returns at once; a reader thread
    ''' receives the messages. Answers to synchronous questions (SIGNON, XDS SECURITY/USERSEC/LOOKUP) go to the
    ''' waiting caller; everything else goes to the registered callbacks on the UI thread.
    ''' </summary>
    Public Class TELTANORSocketProxy

        ''' <summary>The header of an application-server message.</summary>
        Public Structure MessageHeaderNET
            Public strTask_App As String
            Public strTask_Module As String
            Public strTask_Task As String
            Public strCmd As String
            Public strOption As String
            Public strStatus As String
            Public strParm2_1 As String
            Public strNum_Recs As String
            Public strRec_Size As String
        End Structure

        ''' <summary>Whether a message answers a request or was started by the server.</summary>
        Public Enum ServerRequestStatus
            Reply = 0
            ServerStarted = 1
        End Enum

        Private Const AnswerTimeoutSeconds As Integer = 15

        Private Class PendingAnswer
            Public Key As String
            Public Answer As String()
            Public ReadOnly Arrived As New ManualResetEvent(False)
        End Class

        Private ReadOnly _server As String
        Private ReadOnly _port As Integer
        Private ReadOnly _client As TcpClient
        Private ReadOnly _stream As NetworkStream
        Private ReadOnly _reader As Thread
        Private ReadOnly _pending As New List(Of PendingAnswer)
        Private _serverDataType As String = ""
        Private _taskInfo As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
        Private _closing As Boolean
        Private _lostReported As Boolean

        Friend Sub New(ByVal server As String, ByVal port As Integer)
            _server = server
            _port = port
            _client = New TcpClient()
            _client.Connect(server, port)
            _client.NoDelay = True
            _stream = _client.GetStream()
            _reader = New Thread(AddressOf ReadMessages)
            _reader.IsBackground = True
            _reader.Name = "TELTANOR server reader"
            _reader.Start()
        End Sub

        Public ReadOnly Property Server() As String
            Get
                Return _server
            End Get
        End Property

        Public ReadOnly Property Port() As Integer
            Get
                Return _port
            End Get
        End Property

        ''' <summary>The server's record format, from the sign-on.</summary>
        Public ReadOnly Property ServerDataType() As String
            Get
                Return _serverDataType
            End Get
        End Property

        Friend Sub SetServerDataType(ByVal dataType As String)
            _serverDataType = If(dataType, "")
        End Sub

        ''' <summary>The task every request of the program is stamped with.</summary>
        Public Property TaskInfo() As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo
            Get
                Return _taskInfo
            End Get
            Set(ByVal value As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo)
                _taskInfo = value
            End Set
        End Property

        ''' <summary>Writes the request and returns at once (""); the replies reach ISocketCallback.</summary>
        Public Function SendCommand(ByVal command As ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo) As String
            Dim task As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo = command.TaskInfo
            Send("APP", task.Task_App, task.Task_Module, task.Task_Task, command.Cmd, command.Option, command.Parm,
                 command.Flag, command.NumberOfRecords, command.RecordSize, command.Data)
            Return ""
        End Function

        ''' <summary>Writes one message; a failure is reported as a lost connection. Safe from any thread.</summary>
        Friend Sub Send(ByVal ParamArray parts() As String)
            Try
                WireFormat.WriteMessage(_stream, parts)
            Catch ex As Exception
                ReportLost("Cannot send to the server: " & ex.Message)
            End Try
        End Sub

        ''' <summary>
        ''' Sends a question and waits (up to some seconds) for its answer: the next SIGNON message, or the
        ''' next XDS message of the same kind. Nothing when none came.
        ''' </summary>
        Friend Function Ask(ByVal ParamArray question() As String) As String()
            Dim waiter As New PendingAnswer
            waiter.Key = AnswerKey(question)
            SyncLock _pending
                _pending.Add(waiter)
            End SyncLock
            Send(question)
            waiter.Arrived.WaitOne(TimeSpan.FromSeconds(AnswerTimeoutSeconds))
            SyncLock _pending
                _pending.Remove(waiter)
            End SyncLock
            Return waiter.Answer
        End Function

        Private Shared Function AnswerKey(ByVal parts() As String) As String
            If parts.Length > 1 AndAlso parts(0) = "XDS" Then Return "XDS " & parts(1)
            Return parts(0)
        End Function

        ''' <summary>Closes the connection: ends sending, lets the server finish reading, then closes.</summary>
        Friend Sub Close()
            _closing = True
            Try
                _client.Client.Shutdown(SocketShutdown.Send)
            Catch ex As Exception
            End Try
            If Thread.CurrentThread IsNot _reader Then _reader.Join(2000)
            Try
                _client.Close()
            Catch ex As Exception
            End Try
        End Sub

        Private Sub ReadMessages()
            Do
                Dim parts() As String = WireFormat.ReadMessage(_stream)
                If parts Is Nothing Then Exit Do
                If parts.Length = 0 Then Continue Do
                If Not GiveToWaiter(parts) Then Dispatch(parts)
            Loop
            SyncLock _pending
                For Each waiter As PendingAnswer In _pending
                    waiter.Arrived.Set()
                Next
            End SyncLock
            If Not _closing Then ReportLost("The connection to the server at " & _server & ":" & _port & " was lost.")
        End Sub

        Private Function GiveToWaiter(ByVal parts() As String) As Boolean
            Dim key As String = AnswerKey(parts)
            SyncLock _pending
                For Each waiter As PendingAnswer In _pending
                    If waiter.Key = key AndAlso waiter.Answer Is Nothing Then
                        waiter.Answer = parts
                        waiter.Arrived.Set()
                        Return True
                    End If
                Next
            End SyncLock
            Return False
        End Function

        Private Sub Dispatch(ByVal parts() As String)
            Select Case parts(0)
                Case "APP"
                    TELTANORUiDispatcher.Post(Sub() DeliverCommand(parts))
                Case "XDS"
                    TELTANORUiDispatcher.Post(Sub() QSSXDSProxy.HandleServerMessage(Me, parts))
                Case "CTL"
                    If Part(parts, 1) = "TERMINATE" Then
                        TELTANORUiDispatcher.Post(
                            Sub()
                                Dim terminator As ITerminator = TELTANORGlobal.RegisteredTerminator
                                If terminator IsNot Nothing Then terminator.TerminateApplication(Me, Part(parts, 2))
                            End Sub)
                    End If
            End Select
        End Sub

        ' server: APP, Task_App, Task_Module, Task_Task, Cmd, Option, Status, Parm2_1, Num_Recs, Rec_Size, Info
        Private Sub DeliverCommand(ByVal parts() As String)
            Dim callBack As ISocketCallback = TELTANORGlobal.RegisteredSocketCallBack
            If callBack Is Nothing Then Exit Sub
            Dim header As New MessageHeaderNET
            header.strTask_App = Part(parts, 1)
            header.strTask_Module = Part(parts, 2)
            header.strTask_Task = Part(parts, 3)
            header.strCmd = Part(parts, 4)
            header.strOption = Part(parts, 5)
            header.strStatus = Part(parts, 6)
            header.strParm2_1 = Part(parts, 7)
            header.strNum_Recs = Part(parts, 8)
            header.strRec_Size = Part(parts, 9)
            Dim status As ServerRequestStatus = If(header.strCmd = "01", ServerRequestStatus.ServerStarted, ServerRequestStatus.Reply)
            callBack.SCK_CB_ProcessCommand(Me, header, Part(parts, 10), status)
        End Sub

        Private Sub ReportLost(ByVal message As String)
            If _closing OrElse _lostReported Then Exit Sub
            _lostReported = True
            TELTANORUiDispatcher.Post(
                Sub()
                    Dim callBack As ISocketCallback = TELTANORGlobal.RegisteredSocketCallBack
                    If callBack IsNot Nothing Then callBack.SCK_CB_ErrorInfo(Me, -1, message)
                End Sub)
        End Sub

        Private Shared Function Part(ByVal parts() As String, ByVal index As Integer) As String
            If index < parts.Length AndAlso parts(index) IsNot Nothing Then Return parts(index)
            Return ""
        End Function

    End Class

    ''' <summary>
    ''' Runs work on the UI thread: a hidden control whose handle is made on that thread during start-up;
    ''' BeginInvoke on it queues the work, which the message loop (or DoEvents) then runs.
    ''' </summary>
    Friend NotInheritable Class TELTANORUiDispatcher

        Private Sub New()
        End Sub

        Private Shared _control As Control

        ''' <summary>Call on the UI thread.</summary>
        Friend Shared Sub Prepare()
            If _control IsNot Nothing AndAlso _control.IsHandleCreated Then Exit Sub
            Dim control As New Control()
            Dim handle As IntPtr = control.Handle
            _control = control
        End Sub

        Friend Shared Sub Post(ByVal work As Action)
            Dim control As Control = _control
            If control IsNot Nothing AndAlso control.IsHandleCreated Then
                Try
                    control.BeginInvoke(New MethodInvoker(Sub() RunReported(work)))
                    Exit Sub
                Catch ex As InvalidOperationException
                End Try
            End If
            RunReported(work)
        End Sub

        Private Shared Sub RunReported(ByVal work As Action)
            Try
                work()
            Catch ex As Exception
                TELTANORExceptionManager.LogException(ex, True)
            End Try
        End Sub

    End Class

End Namespace
