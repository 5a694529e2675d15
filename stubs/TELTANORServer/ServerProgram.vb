' Stand-in for the maker's application server, its XDS settings and master-file server, its sign-on and
' its control centre: a console program listening on 127.0.0.1 at the port it is given, talking the
' wire format of stubs/TELTANORSystem/WireFormat.vb. Its data are plain text files (see DataStore.vb).
'
' Start:   mono TELTANORServer.exe PORT [WORKDIR]      (also PORT=5150 WORKDIR=/some/folder)
' The seed folder data/ next to the program is copied to WORKDIR (default: a new folder under the
' system's temporary folder), so runs leave the seed unchanged. Commands on standard input:
'   reload              sends command 01 status 01 (reload the master files) to every signed-on program
'   terminate [reason]  sends the control centre's terminate to every signed-on program
'   quit                stops the server
' When standard input ends the server keeps serving.
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports TELTANORSystem.TELTANORNetBase

''' <summary>One program connected to the server.</summary>
Friend Class ClientConnection
    Public ReadOnly Client As TcpClient
    Public ReadOnly Stream As NetworkStream
    ''' <summary>The sessions.txt row of the signed-on session; Nothing before sign-on.</summary>
    Public Session As String()
    ''' <summary>The parts of a balance post (command 29) received so far.</summary>
    Public BalanceHeader As String
    Public BalanceRecords As New List(Of String)

    Public Sub New(ByVal client As TcpClient)
        Me.Client = client
        Stream = client.GetStream()
    End Sub

    Public ReadOnly Property UserName As String
        Get
            If Session Is Nothing Then Return ""
            Return Session(1)
        End Get
    End Property

    Public Sub Send(ByVal ParamArray parts() As String)
        Try
            WireFormat.WriteMessage(Stream, parts)
        Catch ex As IOException
        Catch ex As ObjectDisposedException
        End Try
    End Sub
End Class

Module ServerProgram

    Friend Data As DataStore
    Private ReadOnly _clients As New List(Of ClientConnection)

    Sub Main(ByVal args() As String)
        Dim port As Integer = 5150
        Dim workDir As String = ""
        Dim positional As Integer = 0
        For Each arg As String In args
            Dim a As String = arg.Trim.TrimEnd(","c)
            If a.StartsWith("PORT=", StringComparison.OrdinalIgnoreCase) Then
                port = CInt(a.Substring(5))
            ElseIf a.StartsWith("WORKDIR=", StringComparison.OrdinalIgnoreCase) Then
                workDir = a.Substring(8)
            ElseIf positional = 0 Then
                port = CInt(a)
                positional = 1
            Else
                workDir = a
            End If
        Next
        If workDir = "" Then
            workDir = Path.Combine(Path.GetTempPath(), "teltanorserver-" & port & "-" & Guid.NewGuid.ToString("N").Substring(0, 8))
        End If

        Dim seed As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "data")
        Directory.CreateDirectory(workDir)
        For Each f As String In Directory.GetFiles(seed)
            File.Copy(f, Path.Combine(workDir, Path.GetFileName(f)), True)
        Next
        Data = New DataStore(workDir)

        Dim listener As New TcpListener(IPAddress.Loopback, port)
        listener.Start()
        Console.WriteLine("data in " & workDir)
        Console.WriteLine("listening on 127.0.0.1:" & port)
        Dim acceptThread As New Thread(Sub() AcceptLoop(listener))
        acceptThread.IsBackground = True
        acceptThread.Start()

        Do
            Dim line As String = Console.ReadLine()
            If line Is Nothing Then
                ' Standard input has ended (started in the background): keep serving.
                Thread.Sleep(Timeout.Infinite)
            End If
            ConsoleCommand(line.Trim)
        Loop
    End Sub

    Private Sub ConsoleCommand(ByVal line As String)
        Dim word As String = line
        Dim rest As String = ""
        If line.Contains(" ") Then
            word = line.Substring(0, line.IndexOf(" "c))
            rest = line.Substring(line.IndexOf(" "c) + 1).Trim
        End If
        Select Case word.ToLowerInvariant
            Case ""
            Case "reload"
                ' The master files are read again from the working folder, then every program is told.
                SyncLock Data.DataLock
                    Data.Load()
                End SyncLock
                Dim n As Integer = SendToAll("APP", "GLD", "GLD", "GENERAL", "01", "00", "01", "00", "", "", "")
                Console.WriteLine("reload sent to " & n & " program(s)")
            Case "terminate"
                If rest = "" Then rest = "The server is shutting down"
                Dim n As Integer = SendToAll("CTL", "TERMINATE", rest)
                Console.WriteLine("terminate sent to " & n & " program(s)")
            Case "quit", "exit"
                Environment.Exit(0)
            Case Else
                Console.WriteLine("commands: reload | terminate [reason] | quit")
        End Select
    End Sub

    Private Function SendToAll(ByVal ParamArray parts() As String) As Integer
        Dim targets As List(Of ClientConnection)
        SyncLock _clients
            targets = _clients.Where(Function(c) c.Session IsNot Nothing).ToList
        End SyncLock
        For Each c As ClientConnection In targets
            c.Send(parts)
        Next
        Return targets.Count
    End Function

    Private Sub AcceptLoop(ByVal listener As TcpListener)
        Do
            Dim client As TcpClient = listener.AcceptTcpClient()
            Dim conn As New ClientConnection(client)
            SyncLock _clients
                _clients.Add(conn)
            End SyncLock
            Dim t As New Thread(Sub() Serve(conn))
            t.IsBackground = True
            t.Start()
        Loop
    End Sub

    ''' <summary>Answers one program's messages until it disconnects.</summary>
    Private Sub Serve(ByVal conn As ClientConnection)
        Try
            Do
                Dim parts() As String = WireFormat.ReadMessage(conn.Stream)
                If parts Is Nothing OrElse parts.Length = 0 Then Exit Do
                SyncLock Data.DataLock
                    Select Case parts(0)
                        Case "SIGNON" : SignOn(conn, parts)
                        Case "XDS" : XdsRequest(conn, parts)
                        Case "APP" : AppCommands.Handle(conn, parts)
                    End Select
                End SyncLock
            Loop
        Catch ex As Exception
            Console.WriteLine("connection error: " & ex.Message)
        Finally
            SyncLock _clients
                _clients.Remove(conn)
            End SyncLock
            conn.Client.Close()
            If conn.Session IsNot Nothing Then Console.WriteLine(conn.UserName & " disconnected")
        End Try
    End Sub

    Private Function Part(ByVal parts() As String, ByVal i As Integer) As String
        If i < parts.Length Then Return If(parts(i), "")
        Return ""
    End Function

    ' client: SIGNON, SessionID
    ' server: SIGNON, "OK" or "BAD", UserName, DiNo, YrNo, Site, DiName, CSSFDiNo, WriteAccess, ServerDataType
    Private Sub SignOn(ByVal conn As ClientConnection, ByVal parts() As String)
        Dim s() As String = Data.FindSession(Part(parts, 1))
        If s Is Nothing Then
            Console.WriteLine("sign-on refused: session " & Part(parts, 1))
            conn.Send("SIGNON", "BAD", "", "", "", "", "", "", "N", DataStore.MPE)
            Exit Sub
        End If
        conn.Session = s
        Console.WriteLine(s(1) & " signed on (session " & s(0) & ", district " & s(2) & ", year " & s(3) & ")")
        conn.Send("SIGNON", "OK", s(1), s(2), s(3), s(4), s(5), s(6), s(7), DataStore.MPE)
    End Sub

    Private Sub XdsRequest(ByVal conn As ClientConnection, ByVal parts() As String)
        Dim reply As New List(Of String)
        reply.Add("XDS")
        Select Case Part(parts, 1)
            Case "GETSETTINGS"
                ' User, App, Module, Section -> SETTINGS, then Section, Key, Value for each
                Dim user As String = Part(parts, 2), app As String = Part(parts, 3), modl As String = Part(parts, 4), section As String = Part(parts, 5)
                reply.Add("SETTINGS")
                For Each r As String() In Data.Settings.Rows
                    If SameText(r(0), user) AndAlso SameText(r(1), app) AndAlso SameText(r(2), modl) AndAlso (section = "" OrElse SameText(r(3), section)) Then
                        reply.Add(r(3)) : reply.Add(r(4)) : reply.Add(r(5))
                    End If
                Next
            Case "UPDATESETTINGS"
                ' User, App, Module, then Section, Key, Value for each -> SETTINGSUPDATED
                Dim user As String = Part(parts, 2), app As String = Part(parts, 3), modl As String = Part(parts, 4)
                For i As Integer = 5 To parts.Length - 3 Step 3
                    Dim section As String = parts(i), key As String = parts(i + 1), value As String = parts(i + 2)
                    Dim row As String() = Data.Settings.Rows.FirstOrDefault(Function(r) SameText(r(0), user) AndAlso SameText(r(1), app) AndAlso SameText(r(2), modl) AndAlso SameText(r(3), section) AndAlso SameText(r(4), key))
                    If row Is Nothing Then
                        Data.Settings.Rows.Add(New String() {user, app, modl, section, key, OneLine(value)})
                    Else
                        row(5) = OneLine(value)
                    End If
                Next
                Data.Settings.Save()
                reply.Add("SETTINGSUPDATED")
            Case "CLEARSETTINGS"
                Dim user As String = Part(parts, 2), app As String = Part(parts, 3), modl As String = Part(parts, 4)
                Data.Settings.Rows.RemoveAll(Function(r) SameText(r(0), user) AndAlso SameText(r(1), app) AndAlso SameText(r(2), modl))
                Data.Settings.Save()
                reply.Add("SETTINGSUPDATED")
            Case "GETMF"
                ' Each master file: MF, Name, then its records; then MFDONE.
                For i As Integer = 2 To parts.Length - 1
                    Dim mf As New List(Of String)
                    mf.Add("XDS") : mf.Add("MF") : mf.Add(parts(i))
                    mf.AddRange(Data.MasterFileLines(parts(i)))
                    conn.Send(mf.ToArray)
                Next
                reply.Add("MFDONE")
            Case "SECURITY"
                ' App, Module -> SECURITY, then Program, Enabled, Access for each of the user's programs
                Dim app As String = Part(parts, 2), modl As String = Part(parts, 3)
                reply.Add("SECURITY")
                For Each r As String() In Data.ModuleSecurity.Rows
                    If SameText(r(0), conn.UserName) AndAlso SameText(r(1), app) AndAlso SameText(r(2), modl) Then
                        reply.Add(r(3)) : reply.Add(r(4)) : reply.Add(r(5))
                    End If
                Next
            Case "USERSEC"
                ' Program -> USERSEC, Program, the user's USERSEC record ("" if none)
                Dim program As String = Part(parts, 2)
                Dim record As String = ""
                For Each r As String() In Data.UserSec.Rows
                    If SameText(r(0), conn.UserName) AndAlso r(1).StartsWith(program, StringComparison.OrdinalIgnoreCase) Then
                        record = r(1).PadRight(70)
                    End If
                Next
                reply.Add("USERSEC") : reply.Add(program) : reply.Add(record)
            Case "LOOKUP"
                ' DATAName, DiNo, YrNo -> LOOKUP, then Account, Title for each account of the district and year
                Dim diNo As String = Part(parts, 3), yrNo As String = Part(parts, 4)
                reply.Add("LOOKUP")
                For Each r As String() In Data.Accounts.Rows
                    If r(0) = diNo AndAlso r(1) = yrNo Then
                        reply.Add(r(2)) : reply.Add(r(6))
                    End If
                Next
            Case Else
                Console.WriteLine("unknown XDS request " & Part(parts, 1))
                Exit Sub
        End Select
        conn.Send(reply.ToArray)
    End Sub

    Private Function SameText(ByVal a As String, ByVal b As String) As Boolean
        Return String.Equals(If(a, "").Trim, If(b, "").Trim, StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>A settings value kept on one line of settings.txt.</summary>
    Private Function OneLine(ByVal value As String) As String
        Return If(value, "").Replace(vbCr, " ").Replace(vbLf, " ")
    End Function

End Module
