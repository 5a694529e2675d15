' Stand-in for the maker's client framework: the global state, sign-on values, start-up, command line,
' exception manager and the small shared routines (TELTANORSystem.TELTANORNetBase) that the program calls.
Imports System.IO
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports System.Threading

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>
    ''' Program-wide values and windows. A Module, so its members are reached through the namespace import
    ''' too; none of its public names may repeat a Visual Basic or Windows Forms name.
    ''' </summary>
    Public Module TELTANORGlobal

        Private _applicationFriendlyName As String = "TELTANOR"
        Private _cmdLineDictionary As Dictionary(Of String, String) = New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private _globalWriteAccess As Boolean
        Private _progressWindow As TELTANORProgressWindow
        Private _statusWindow As TELTANORStatusWindow
        Private ReadOnly _statusLines As New List(Of String)
        Private _blankIcon As Byte()

        Friend RegisteredTerminator As ITerminator
        Friend RegisteredSocketCallBack As ISocketCallback
        Friend RegisteredXDSCallBack As IXDSCallBack
        Friend RegisteredServerStatus As IServerStatus

        Public Property ApplicationFriendlyName() As String
            Get
                Return _applicationFriendlyName
            End Get
            Set(ByVal value As String)
                _applicationFriendlyName = If(value, "")
            End Set
        End Property

        ''' <summary>The KEY=value pairs of the command line; keys in upper case.</summary>
        Public Property CmdLineDictionary() As Dictionary(Of String, String)
            Get
                Return _cmdLineDictionary
            End Get
            Set(ByVal value As Dictionary(Of String, String))
                _cmdLineDictionary = If(value, New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase))
            End Set
        End Property

        ''' <summary>The stand-in's own defaults for the connection.</summary>
        Public Function GetTELTANORStringRes(ByVal resourceName As String) As String
            Select Case UCase(Trim(If(resourceName, "")))
                Case "PORT" : Return "5150"
                Case "SID" : Return "A1B2C3D4"
                Case "SERVER" : Return "127.0.0.1"
                Case Else : Return ""
            End Select
        End Function

        ''' <summary>The command-line value for the key, or the stand-in's default when it is not given.</summary>
        Friend Function CmdLineValueOrDefault(ByVal keyName As String) As String
            Dim value As String = Nothing
            If _cmdLineDictionary.TryGetValue(keyName, value) AndAlso Trim(value) <> "" Then Return Trim(value)
            For Each pair As KeyValuePair(Of String, String) In _cmdLineDictionary
                If String.Equals(pair.Key, keyName, StringComparison.OrdinalIgnoreCase) AndAlso Trim(pair.Value) <> "" Then Return Trim(pair.Value)
            Next
            Return GetTELTANORStringRes(keyName)
        End Function

        Public Sub RegisterTerminator(ByVal terminator As ITerminator)
            RegisteredTerminator = terminator
        End Sub

        Public Sub RegisterSocketCallBack(ByVal socketCallBack As ISocketCallback)
            RegisteredSocketCallBack = socketCallBack
        End Sub

        Public Sub RegisterXDSCallBack(ByVal xdsCallBack As IXDSCallBack)
            RegisteredXDSCallBack = xdsCallBack
        End Sub

        Public Sub RegisterClientServerStatusCallBack(ByVal serverStatus As IServerStatus)
            RegisteredServerStatus = serverStatus
        End Sub

        ''' <summary>True when the signed-on session may write.</summary>
        Public ReadOnly Property GlobalWriteAccess() As Boolean
            Get
                Return _globalWriteAccess
            End Get
        End Property

        Friend Sub SetGlobalWriteAccess(ByVal writeAccess As Boolean)
            _globalWriteAccess = writeAccess
        End Sub

        ''' <summary>The folder of the running program, without a trailing separator.</summary>
        Public ReadOnly Property TELTANORPathEXE() As String
            Get
                Return Path.GetDirectoryName(GetType(TELTANORGlobal).Assembly.Location)
            End Get
        End Property

        ''' <summary>A blank (transparent) 24x24 icon, whatever the name.</summary>
        Public Function GetTELTANORIcon(ByVal iconName As String) As Icon
            If _blankIcon Is Nothing Then _blankIcon = BlankIconBytes(24)
            Return New Icon(New MemoryStream(_blankIcon))
        End Function

        ' An .ico file holding one 32-bit image whose pixels are all transparent.
        Private Function BlankIconBytes(ByVal size As Integer) As Byte()
            Dim pixelBytes As Integer = size * size * 4
            Dim maskBytes As Integer = ((size + 31) \ 32) * 4 * size
            Dim buffer As New MemoryStream
            Dim writer As New BinaryWriter(buffer)
            writer.Write(CShort(0)) : writer.Write(CShort(1)) : writer.Write(CShort(1))
            writer.Write(CByte(size)) : writer.Write(CByte(size)) : writer.Write(CByte(0)) : writer.Write(CByte(0))
            writer.Write(CShort(1)) : writer.Write(CShort(32))
            writer.Write(40 + pixelBytes + maskBytes) : writer.Write(22)
            writer.Write(40) : writer.Write(size) : writer.Write(size * 2)
            writer.Write(CShort(1)) : writer.Write(CShort(32))
            writer.Write(0) : writer.Write(0) : writer.Write(0) : writer.Write(0) : writer.Write(0) : writer.Write(0)
            writer.Write(New Byte(pixelBytes - 1) {})
            Dim mask(maskBytes - 1) As Byte
            For i As Integer = 0 To maskBytes - 1
                mask(i) = &HFF
            Next
            writer.Write(mask)
            writer.Flush()
            Return buffer.ToArray()
        End Function

        ''' <summary>Opens the small progress window, or updates the one that is open.</summary>
        Public Sub ShowProgress(ByVal title As String, ByVal message As String, ByVal percent As Integer, ByVal showWindow As Boolean, ByVal allowCancel As Boolean, ByVal delay As Integer)
            ' Once the main window is up (e.g. a reload of the master files), progress goes to the
            ' status list instead of a window over it.
            Dim mainForm As Form = TELTANORClass.RegisteredMainForm
            If mainForm IsNot Nothing AndAlso mainForm.Visible Then
                AddStatus(1, message)
                Return
            End If
            If _progressWindow Is Nothing OrElse _progressWindow.IsDisposed Then
                _progressWindow = New TELTANORProgressWindow()
                _progressWindow.ShowState(title, message, percent)
                _progressWindow.Show()
            End If
            _progressWindow.ShowState(title, message, percent)
        End Sub

        ''' <summary>Closes the progress window; nothing happens when none is open.</summary>
        Public Sub CloseProgress()
            Dim window As TELTANORProgressWindow = _progressWindow
            _progressWindow = Nothing
            If window IsNot Nothing AndAlso Not window.IsDisposed Then window.Close()
        End Sub

        ''' <summary>Adds a line to the status list that the status window shows.</summary>
        Public Sub AddStatus(ByVal level As Integer, ByVal message As String)
            Dim line As String = DateTime.Now.ToString("HH:mm:ss") & "  " & New String(" "c, Math.Max(0, level - 1) * 2) & If(message, "")
            SyncLock _statusLines
                _statusLines.Add(line)
            End SyncLock
            Dim window As TELTANORStatusWindow = _statusWindow
            If window IsNot Nothing AndAlso Not window.IsDisposed AndAlso window.IsHandleCreated Then
                If window.InvokeRequired Then
                    window.BeginInvoke(New Action(Of String)(AddressOf window.AddLine), line)
                Else
                    window.AddLine(line)
                End If
            End If
        End Sub

        ''' <summary>Opens the status window (or brings the open one forward) listing the status lines so far.</summary>
        Public Sub ShowStatus()
            If _statusWindow Is Nothing OrElse _statusWindow.IsDisposed Then
                Dim lines() As String
                SyncLock _statusLines
                    lines = _statusLines.ToArray()
                End SyncLock
                _statusWindow = New TELTANORStatusWindow(lines)
                _statusWindow.Show()
            Else
                _statusWindow.Activate()
            End If
        End Sub

    End Module

    ''' <summary>The signed-on user, district and session, filled by the sign-on.</summary>
    Public NotInheritable Class TELTANORClass

        Private Sub New()
        End Sub

        Private Shared _userName As String = ""
        Private Shared _userDiNo As String = ""
        Private Shared _userYear As String = ""
        Private Shared _userSite As String = ""
        Private Shared _userDiName As String = ""
        Private Shared _userCSSFDiNo As String = ""
        Private Shared _sessionID As String = ""
        Private Shared _mainForm As Form

        Public Shared ReadOnly Property UserName() As String
            Get
                Return _userName
            End Get
        End Property

        Public Shared ReadOnly Property UserDiNo() As String
            Get
                Return _userDiNo
            End Get
        End Property

        Public Shared ReadOnly Property UserYear() As String
            Get
                Return _userYear
            End Get
        End Property

        Public Shared ReadOnly Property UserSite() As String
            Get
                Return _userSite
            End Get
        End Property

        Public Shared ReadOnly Property UserDiName() As String
            Get
                Return _userDiName
            End Get
        End Property

        Public Shared ReadOnly Property UserCSSFDiNo() As String
            Get
                Return _userCSSFDiNo
            End Get
        End Property

        Public Shared ReadOnly Property SessionID() As String
            Get
                Return _sessionID
            End Get
        End Property

        Friend Shared Sub SetSignOn(ByVal userName As String, ByVal diNo As String, ByVal yrNo As String, ByVal site As String, ByVal diName As String, ByVal cssfDiNo As String, ByVal sessionId As String)
            _userName = If(userName, "")
            _userDiNo = If(diNo, "")
            _userYear = If(yrNo, "")
            _userSite = If(site, "")
            _userDiName = If(diName, "")
            _userCSSFDiNo = If(cssfDiNo, "")
            _sessionID = If(sessionId, "")
        End Sub

        Public Shared Sub RegisterMainForm(ByVal mainForm As Form)
            _mainForm = mainForm
        End Sub

        Friend Shared ReadOnly Property RegisteredMainForm() As Form
            Get
                Return _mainForm
            End Get
        End Property

        ''' <summary>Characters start..start+length-1 of the user's USERSEC record for the program ("" if none).</summary>
        Public Shared Function ProcessRequestForUSERSEC(ByVal programName As String, ByVal start As Integer, ByVal length As Integer) As String
            Dim socket As TELTANORSocketProxy = TELTANORStartup.ClientSocket
            If socket Is Nothing Then Return ""
            Dim answer() As String = socket.Ask("XDS", "USERSEC", programName)
            If answer Is Nothing OrElse answer.Length < 4 OrElse answer(3) Is Nothing Then Return ""
            If start < 1 Then start = 1
            If length <= 0 Then Return Mid(answer(3), start)
            Return Mid(answer(3), start, length)
        End Function

        ''' <summary>Closes the connection to the server.</summary>
        Public Shared Sub QSSCloseQCC()
            TELTANORStartup.CloseConnection()
        End Sub

    End Class

    ''' <summary>Start-up: the one connection to the server, the sign-on and the settings request.</summary>
    Public Class TELTANORStartup

        Private Shared _clientSocket As TELTANORSocketProxy

        Public Sub New()
        End Sub

        ''' <summary>Prepares the delivery of server messages to this (the UI) thread.</summary>
        Public Shared Sub TELTANORStartUp(ByVal showSplash As Boolean, ByVal startLevel As Integer, ByVal startOption As Integer)
            TELTANORUiDispatcher.Prepare()
        End Sub

        ''' <summary>The control centre speaks over the connection that SetupComms opens; nothing to do here.</summary>
        Public Shared Sub SetupQCC()
        End Sub

        ''' <summary>Connects to SERVER:PORT, signs on with SID and keeps the proxy as ClientSocket.</summary>
        Public Sub SetupComms(ByVal taskInformation As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo, ByVal appName As String, ByVal moduleName As String)
            TELTANORUiDispatcher.Prepare()
            Dim server As String = TELTANORGlobal.CmdLineValueOrDefault("SERVER")
            Dim portText As String = TELTANORGlobal.CmdLineValueOrDefault("PORT")
            Dim sid As String = TELTANORGlobal.CmdLineValueOrDefault("SID")
            Dim port As Integer
            If Not Integer.TryParse(portText, port) Then
                StopProgram("The PORT given (" & portText & ") is not a number.")
            End If

            Dim socket As TELTANORSocketProxy = Nothing
            Try
                socket = New TELTANORSocketProxy(server, port)
            Catch ex As Exception
                StopProgram("Cannot connect to the server at " & server & ":" & port & "." & vbCrLf & ex.Message)
            End Try

            Dim answer() As String = socket.Ask("SIGNON", sid)
            If answer Is Nothing Then
                socket.Close()
                StopProgram("The server at " & server & ":" & port & " did not answer the sign-on.")
            End If
            If answer.Length < 10 OrElse answer(1) <> "OK" Then
                socket.Close()
                If TELTANORGlobal.RegisteredXDSCallBack IsNot Nothing Then TELTANORGlobal.RegisteredXDSCallBack.XDS_CB_BadSessionID(socket)
                StopProgram("The session id " & sid & " was refused by the server.")
            End If

            TELTANORClass.SetSignOn(answer(2), answer(3), answer(4), answer(5), answer(6), answer(7), sid)
            TELTANORGlobal.SetGlobalWriteAccess(UCase(answer(8)) = "Y")
            socket.SetServerDataType(answer(9))
            socket.TaskInfo = taskInformation
            _clientSocket = socket
        End Sub

        Private Shared Sub StopProgram(ByVal message As String)
            TELTANORGlobal.CloseProgress()
            MessageBox.Show(message, TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            Environment.Exit(1)
        End Sub

        ''' <summary>The connection to the application server (Nothing before SetupComms).</summary>
        Public Shared ReadOnly Property ClientSocket() As TELTANORSocketProxy
            Get
                Return _clientSocket
            End Get
        End Property

        Friend Shared Sub CloseConnection()
            Dim socket As TELTANORSocketProxy = _clientSocket
            _clientSocket = Nothing
            If socket IsNot Nothing Then socket.Close()
        End Sub

        ''' <summary>Asks for the user's settings; IXDSCallBack.XDS_CB_DoneGettingSettings follows when they arrive.</summary>
        Public Shared Sub GetSettings(ByVal userName As String, ByVal appName As String, ByVal moduleName As String, ByVal section As String, ByVal extra As String, ByVal wait As Boolean, ByVal refresh As Boolean)
            QSSXDSProxy.RequestSettings(userName, appName, moduleName, section)
        End Sub

    End Class

    ''' <summary>Reads KEY=value pairs, separated by commas and/or spaces.</summary>
    Public NotInheritable Class TELTANORCommandLineParser

        Private Sub New()
        End Sub

        Private Shared _pairs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        Private Shared ReadOnly _keyPattern As New Regex("(?:^|[\s,])([A-Za-z_][A-Za-z0-9_]*)\s*=")

        ''' <summary>True when at least one pair was found. A value runs up to the next KEY=.</summary>
        Public Shared Function ParseCmdLineString(ByVal commandLine As String) As Boolean
            Dim pairs As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim text As String = If(commandLine, "")
            Dim found As MatchCollection = _keyPattern.Matches(text)
            For i As Integer = 0 To found.Count - 1
                Dim valueStart As Integer = found(i).Index + found(i).Length
                Dim valueEnd As Integer = If(i + 1 < found.Count, found(i + 1).Index, text.Length)
                Dim value As String = text.Substring(valueStart, valueEnd - valueStart).Trim().TrimEnd(","c).Trim()
                If value.Length >= 2 AndAlso value.StartsWith("""") AndAlso value.EndsWith("""") Then value = value.Substring(1, value.Length - 2)
                pairs(found(i).Groups(1).Value.ToUpperInvariant()) = value
            Next
            _pairs = pairs
            Return pairs.Count > 0
        End Function

        ''' <summary>A copy of the pairs of the last parse.</summary>
        Public Shared ReadOnly Property GetCmdLineKeyPairs() As Dictionary(Of String, String)
            Get
                Return New Dictionary(Of String, String)(_pairs, StringComparer.OrdinalIgnoreCase)
            End Get
        End Property

    End Class

    ''' <summary>Logs exceptions to TELTANORExceptions.log (current folder, else %TEMP%) and shows UI-thread ones.</summary>
    Public NotInheritable Class TELTANORExceptionManager

        Private Sub New()
        End Sub

        Private Const LogFileName As String = "TELTANORExceptions.log"
        Private Shared ReadOnly _logLock As New Object

        Public Shared Sub TELTANORUnhandledApplicationExceptionHandler(ByVal sender As Object, ByVal e As UnhandledExceptionEventArgs)
            Dim ex As Exception = TryCast(e.ExceptionObject, Exception)
            If ex IsNot Nothing Then
                WriteLog("Unhandled exception", GetExceptionDetail(ex))
            Else
                WriteLog("Unhandled exception", CStr(If(e.ExceptionObject, "(none)").ToString()))
            End If
        End Sub

        Public Shared Sub TELTANORThreadExceptionHandler(ByVal sender As Object, ByVal e As ThreadExceptionEventArgs)
            LogException(e.Exception, True)
        End Sub

        Public Shared Function GetExceptionDetail(ByVal exception As Exception) As String
            If exception Is Nothing Then Return ""
            Return exception.ToString()
        End Function

        ''' <summary>Writes the exception to the log; with showMessage, also shows its message.</summary>
        Public Shared Sub LogException(ByVal exception As Exception, ByVal showMessage As Boolean)
            WriteLog("Exception", GetExceptionDetail(exception))
            If showMessage AndAlso exception IsNot Nothing Then
                MessageBox.Show("An exception has occurred in the program:" & vbCrLf & vbCrLf & exception.Message, TELTANORGlobal.ApplicationFriendlyName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End Sub

        ''' <summary>No mail host is rebuilt: the report goes to the log.</summary>
        Public Shared Sub EmailException(ByVal exception As Exception)
            WriteLog("E-mail report (written to the log; no mail host)", GetExceptionDetail(exception))
        End Sub

        Private Shared Sub WriteLog(ByVal heading As String, ByVal detail As String)
            Dim entry As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & "  " & TELTANORGlobal.ApplicationFriendlyName & "  " & heading & Environment.NewLine & detail & Environment.NewLine & Environment.NewLine
            SyncLock _logLock
                Try
                    File.AppendAllText(Path.Combine(Environment.CurrentDirectory, LogFileName), entry)
                Catch ex As Exception
                    Try
                        File.AppendAllText(Path.Combine(Path.GetTempPath(), LogFileName), entry)
                    Catch ex2 As Exception
                    End Try
                End Try
            End SyncLock
        End Sub

    End Class

    ''' <summary>Small string and caption routines.</summary>
    Public NotInheritable Class CoreRoutines

        Private Sub New()
        End Sub

        ''' <summary>
        ''' The value at exactly length characters: leftJustify False pads on the left (right-justified),
        ''' True pads on the right; longer values are cut to length.
        ''' </summary>
        Public Shared Function GetFixedLengthString(ByVal value As Object, ByVal length As Integer, ByVal padChar As Char, ByVal leftJustify As Boolean) As String
            Dim text As String = If(value Is Nothing, "", value.ToString())
            If length <= 0 Then Return ""
            If text.Length > length Then Return text.Substring(0, length)
            If leftJustify Then Return text.PadRight(length, padChar)
            Return text.PadLeft(length, padChar)
        End Function

        ''' <summary>Sets the caption to "title - subtitle (product)", only when it differs.</summary>
        Public Shared Sub SetupFormCaption(ByVal form As Form, ByVal title As String, ByVal subtitle As String, ByVal product As String)
            Dim caption As String = If(title, "")
            If Not String.IsNullOrEmpty(subtitle) Then caption &= " - " & subtitle
            If Not String.IsNullOrEmpty(product) Then caption &= " (" & product & ")"
            If form.Text <> caption Then form.Text = caption
        End Sub

        ''' <summary>A two-digit year as four digits ("26" gives "2026").</summary>
        Public Shared Function getFullYear(ByVal year As Object) As String
            Dim number As Integer
            If year Is Nothing OrElse Not Integer.TryParse(year.ToString().Trim(), number) Then Return If(year Is Nothing, "", year.ToString())
            If number < 100 Then number += 2000
            Return number.ToString("0000")
        End Function

    End Class

    ''' <summary>Sorting of record arrays by field or property names.</summary>
    Public NotInheritable Class SortingRoutines

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Sorts the array in place by up to four fields (Nothing = unused), each with ascending and
        ''' ignore-case flags, keeping the order of equal elements, and returns the same array.
        ''' </summary>
        Public Shared Function DoSortObjectArray(Of T)(ByVal records() As T,
                ByVal field1 As String, ByVal ascending1 As Boolean, ByVal ignoreCase1 As Boolean,
                ByVal field2 As String, ByVal ascending2 As Boolean, ByVal ignoreCase2 As Boolean,
                ByVal field3 As String, ByVal ascending3 As Boolean, ByVal ignoreCase3 As Boolean,
                ByVal field4 As String, ByVal ascending4 As Boolean, ByVal ignoreCase4 As Boolean) As T()
            If records Is Nothing OrElse records.Length < 2 Then Return records
            Dim fields() As String = {field1, field2, field3, field4}
            Dim ascending() As Boolean = {ascending1, ascending2, ascending3, ascending4}
            Dim ignoreCase() As Boolean = {ignoreCase1, ignoreCase2, ignoreCase3, ignoreCase4}

            Dim order As New List(Of Integer)(Enumerable.Range(0, records.Length))
            Dim comparison As Comparison(Of Integer) =
                Function(a As Integer, b As Integer) As Integer
                    For i As Integer = 0 To 3
                        If String.IsNullOrEmpty(fields(i)) Then Continue For
                        Dim result As Integer = CompareValues(ReadMember(records(a), fields(i)), ReadMember(records(b), fields(i)), ignoreCase(i))
                        If result <> 0 Then Return If(ascending(i), result, -result)
                    Next
                    Return a.CompareTo(b)
                End Function
            order.Sort(comparison)
            Dim sorted(records.Length - 1) As T
            For i As Integer = 0 To order.Count - 1
                sorted(i) = records(order(i))
            Next
            Array.Copy(sorted, records, records.Length)
            Return records
        End Function

        Private Shared Function CompareValues(ByVal a As Object, ByVal b As Object, ByVal ignoreCase As Boolean) As Integer
            If a IsNot Nothing AndAlso b IsNot Nothing AndAlso a.GetType() Is b.GetType() AndAlso TypeOf a IsNot String AndAlso TypeOf a Is IComparable Then
                Return DirectCast(a, IComparable).CompareTo(b)
            End If
            Dim textA As String = If(a Is Nothing, "", a.ToString())
            Dim textB As String = If(b Is Nothing, "", b.ToString())
            Return String.Compare(textA, textB, If(ignoreCase, StringComparison.OrdinalIgnoreCase, StringComparison.Ordinal))
        End Function

        ''' <summary>The value of a public field or property (name in any case), or Nothing.</summary>
        Friend Shared Function ReadMember(ByVal record As Object, ByVal memberName As String) As Object
            If record Is Nothing OrElse String.IsNullOrEmpty(memberName) Then Return Nothing
            Dim flags As BindingFlags = BindingFlags.Public Or BindingFlags.Instance Or BindingFlags.IgnoreCase
            Dim recordType As Type = record.GetType()
            Dim field As FieldInfo = recordType.GetField(memberName, flags)
            If field IsNot Nothing Then Return field.GetValue(record)
            Dim prop As PropertyInfo = recordType.GetProperty(memberName, flags)
            If prop IsNot Nothing AndAlso prop.GetIndexParameters().Length = 0 Then Return prop.GetValue(record, Nothing)
            Return Nothing
        End Function

    End Class

    ''' <summary>
    ''' The account-lookup program, not rebuilt: ShowLookUp opens a small window listing the accounts the
    ''' server holds for DATAName and the user's district/year; a pick sets AccountReturned.
    ''' </summary>
    Public NotInheritable Class GLLookupWrapper

        Private Sub New()
        End Sub

        Private Shared ReadOnly _accountLock As New Object
        Private Shared _accountReturned As String = ""
        Private Shared _window As TELTANORLookupWindow

        Public Shared Property DontReturnAcct() As Boolean
        Public Shared Property SessionID() As String = ""
        Public Shared Property UserDI() As String = ""
        Public Shared Property UserYR() As String = ""
        Public Shared Property UserSite() As String = ""
        Public Shared Property DATAName() As String = ""

        ''' <summary>1 while a lookup window is open, else 0.</summary>
        Public Shared ReadOnly Property InitLookup() As Integer
            Get
                Dim window As TELTANORLookupWindow = _window
                If window IsNot Nothing AndAlso Not window.IsDisposed AndAlso window.Visible Then Return 1
                Return 0
            End Get
        End Property

        ''' <summary>The account picked in the lookup ("" until then). Safe to read from any thread.</summary>
        Public Shared Property AccountReturned() As String
            Get
                SyncLock _accountLock
                    Return _accountReturned
                End SyncLock
            End Get
            Set(ByVal value As String)
                SyncLock _accountLock
                    _accountReturned = If(value, "")
                End SyncLock
            End Set
        End Property

        ''' <summary>Opens the lookup window (returns at once) with the accounts from the server.</summary>
        Public Shared Sub ShowLookUp(ByVal initialText As String)
            CloseLookup()
            ' A new lookup has returned nothing yet.
            AccountReturned = ""
            Dim accounts As New List(Of String())
            Dim socket As TELTANORSocketProxy = TELTANORStartup.ClientSocket
            If socket IsNot Nothing Then
                Dim answer() As String = socket.Ask("XDS", "LOOKUP", DATAName, UserDI, UserYR)
                If answer IsNot Nothing Then
                    For i As Integer = 2 To answer.Length - 2 Step 2
                        accounts.Add(New String() {answer(i), answer(i + 1)})
                    Next
                End If
            End If
            _window = New TELTANORLookupWindow(accounts, If(initialText, ""))
            AddHandler _window.AccountPicked, AddressOf OnAccountPicked
            _window.Show()
        End Sub

        Private Shared Sub OnAccountPicked(ByVal account As String)
            If Not DontReturnAcct Then AccountReturned = account
            CloseLookup()
        End Sub

        ''' <summary>Closes the lookup window, if one is open.</summary>
        Public Shared Sub CloseLookup()
            Dim window As TELTANORLookupWindow = _window
            _window = Nothing
            If window Is Nothing OrElse window.IsDisposed Then Exit Sub
            If window.InvokeRequired Then
                window.BeginInvoke(New MethodInvoker(AddressOf window.Close))
            Else
                window.Close()
            End If
        End Sub

    End Class

    ''' <summary>The printer, not rebuilt: PrintForm saves an image of the form as a PNG in the print folder.</summary>
    Public NotInheritable Class TELTANORFormPrinter

        Private Sub New()
        End Sub

        ''' <summary>
        ''' Saves the form's image in the folder named by the PRINTDIR command-line value, else "print" under
        ''' the current folder (created if missing); the file name is the form's name and a timestamp.
        ''' </summary>
        Public Shared Sub PrintForm(ByVal form As Form, ByVal fitToPage As Boolean, ByVal landscape As Boolean)
            Dim folder As String = Nothing
            If Not TELTANORGlobal.CmdLineDictionary.TryGetValue("PRINTDIR", folder) OrElse Trim(folder) = "" Then
                folder = Path.Combine(Environment.CurrentDirectory, "print")
            End If
            Directory.CreateDirectory(folder)
            Dim formName As String = If(String.IsNullOrEmpty(form.Name), form.GetType().Name, form.Name)
            Dim fileName As String = Path.Combine(folder, formName & "_" & DateTime.Now.ToString("yyyyMMdd_HHmmss_fff") & ".png")
            ' The window's area is copied from the screen: Mono's DrawToBitmap paints only the background.
            Dim area As Rectangle = form.RectangleToScreen(form.ClientRectangle)
            Using image As New Bitmap(Math.Max(1, area.Width), Math.Max(1, area.Height)), g As Graphics = Graphics.FromImage(image)
                g.CopyFromScreen(area.Location, Point.Empty, image.Size)
                image.Save(fileName, System.Drawing.Imaging.ImageFormat.Png)
            End Using
        End Sub

    End Class

End Namespace
