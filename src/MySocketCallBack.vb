' Turns socket callbacks into .NET events, optionally gathering a multi-part reply into an array
' first. Errors and timeouts always pass straight through. With NO_CACHING each ProcessCommand
' callback is forwarded as NotifyProcessCommand. With CACHE_RECORDS the header status drives a
' start, record, end or no-records sequence, and NotifyReceiveComplete fires at the end so
' listeners can read Records.
Imports TELTANORSystem.TELTANORNetBase

Public Class MySocketCallBack
    Implements ISocketCallback

    Public Event NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    Public Event NotifyErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, ByVal strErrorInformation As String)
    Public Event NotifyReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    Public Event NotifyServerTimeout(ByVal sender As Object)

    ''' <summary>
    ''' Chooses whether ProcessCommand callbacks are forwarded one by one or accumulated into
    ''' _Records until an end or no-records status arrives.
    ''' </summary>
    Protected Friend Enum CACHING_MODE
        CACHE_RECORDS = 0
        NO_CACHING = 1
    End Enum

    Private _Caching As CACHING_MODE
    ''' <summary>
    ''' Holds the cached record strings in arrival order, with _RecordsReceived as the count and the
    ''' upper bound at count - 1.
    ''' </summary>
    Private _Records() As String
    Private _RecordsReceived As Integer = 0

    ''' <summary>
    ''' Outside callers get pass-through behaviour; only friend code can turn on caching, through
    ''' the other constructor or the Caching property.
    ''' </summary>
    Public Sub New()
        _Caching = CACHING_MODE.NO_CACHING
    End Sub

    Protected Friend Sub New(ByVal pcaching As CACHING_MODE)
        _Caching = pcaching
    End Sub

    ''' <summary>
    ''' Returns the array itself. It is Nothing until a reset or a "01" status has run, and a "04"
    ''' status leaves it as the last start or reset made it.
    ''' </summary>
    Public ReadOnly Property Records() As String()
        Get
            Records = _Records
        End Get
    End Property

    Protected Friend Property Caching() As CACHING_MODE
        Get
            Caching = _Caching
        End Get
        Set(ByVal Value As CACHING_MODE)
            _Caching = Value
        End Set
    End Property

    ''' <summary>
    ''' Leaves one empty slot at index 0, the same state a "01" start status produces.
    ''' </summary>
    Public Sub ResetRecords()
        ReDim _Records(0 To 0)
    End Sub

    Public Sub SCK_CB_ErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, ByVal strErrorInformation As String) Implements ISocketCallback.SCK_CB_ErrorInfo
        EntryPoint._frmMain.DisplayStatus("Error occurred. Notifying Delegate..")
        RaiseEvent NotifyErrorInfo(sender, lngErrorNum, strErrorInformation)
    End Sub

    Public Sub SCK_CB_ProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus) Implements ISocketCallback.SCK_CB_ProcessCommand
        Console.WriteLine("SCK_CB_ProcessCommand " & MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption & "." & MH.strStatus & " " & _Caching.ToString)
        ' Chr(0) characters in the payload print as ";" so the console line stays readable.
        Console.WriteLine(Replace(strInfo.Trim, Chr(0), ";"))

        If _Caching = CACHING_MODE.NO_CACHING Then
            RaiseEvent NotifyProcessCommand(sender, MH, strInfo, ServerReqStatus)
            Exit Sub
        End If

        ' Statuses other than "01" to "04" are ignored.
        Select Case MH.strStatus
            Case "01"
                'start of records
                _RecordsReceived = 0
                ReDim _Records(0 To _RecordsReceived)
            Case "02"
                'log record
                _RecordsReceived += 1
                ' The placeholder from "01" is reused: the first record gives bound 0 and lands at
                ' index 0, and the third record grows the array to indices 0 to 2.
                ReDim Preserve _Records(0 To _RecordsReceived - 1)
                _Records(_RecordsReceived - 1) = strInfo
                EntryPoint._frmMain.DisplayStatus("Receiving records..")
            Case "03"
                'end of records
                EntryPoint._frmMain.DisplayStatus("Received all records. Notifying Delegate..")
                RaiseEvent NotifyReceiveComplete(sender, MH, strInfo, ServerReqStatus)
            Case "04"
                EntryPoint._frmMain.DisplayStatus("No records found. Informing Delegate..")
                RaiseEvent NotifyReceiveComplete(sender, MH, strInfo, ServerReqStatus)
        End Select
    End Sub

    Public Sub SCK_CB_ServerTimedOut(ByVal sender As Object) Implements ISocketCallback.SCK_CB_ServerTimedOut
        RaiseEvent NotifyServerTimeout(sender)
    End Sub

    Private Sub MySocketCallBack_NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus) Handles Me.NotifyProcessCommand
    End Sub

End Class
