' Receives socket callbacks and relays them to subscribers as events, posting progress text
' through EntryPoint._frmMain.DisplayStatus along the way. In the default NO_CACHING mode each
' ProcessCommand call is forwarded unchanged. In CACHE_RECORDS mode, records arriving with status
' "02" are appended to an internal array, and subscribers hear only NotifyReceiveComplete when
' status "03" or "04" arrives, then read Records. Caching is checked on every call, so it must be
' set before the messages arrive.
Imports TELTANORSystem.TELTANORNetBase

Public Class MMSocketCallBack
    Implements ISocketCallback

    Public Event NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
    Public Event NotifyErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, _
        ByVal strErrorInformation As String)

    Public Event NotifyReceiveComplete(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)

    Public Event NotifyServerTimeout(ByVal sender As Object)

    Protected Friend Enum CACHING_MODE As Integer
        CACHE_RECORDS = 0
        NO_CACHING = 1
    End Enum
    Dim _Caching As CACHING_MODE
    Dim _Records() As String
    ''' <summary>
    ''' Counts records stored in the current batch; only a "01" status sets it back to zero, so
    ''' ResetRecords and the completion statuses leave it as it is.
    ''' </summary>
    Dim _RecordsReceived As Integer = 0

    Sub New()

        _Caching = CACHING_MODE.NO_CACHING
    End Sub
    Protected Friend Sub New(ByVal pcaching As CACHING_MODE)

        _Caching = pcaching
    End Sub

    ''' <summary>
    ''' Hands out the array itself, since arrays are reference types, so a caller's changes to its
    ''' items reach _Records.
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
        Set(ByVal pCaching As CACHING_MODE)

            _Caching = pCaching
        End Set
    End Property

    ''' <summary>
    ''' Leaves a one-element array whose only item is Nothing.
    ''' </summary>
    Public Sub ResetRecords()

        ReDim _Records(0)
    End Sub

    Public Sub SCK_CB_ErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, _
        ByVal strErrorInformation As String) Implements ISocketCallback.SCK_CB_ErrorInfo

        EntryPoint._frmMain.DisplayStatus("Error occurred. Notifying Delegate..")

        ' Because lngErrorNum is ByRef both here and in the event, a handler that changes it
        ' changes the caller's value.
        RaiseEvent NotifyErrorInfo(sender, lngErrorNum, strErrorInformation)
    End Sub

    Public Sub SCK_CB_ProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, _
        ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus) Implements ISocketCallback.SCK_CB_ProcessCommand

        If _Caching = CACHING_MODE.NO_CACHING Then

            RaiseEvent NotifyProcessCommand(sender, MH, strInfo, ServerReqStatus)
        Else

            ' Example: "01" followed by three "02" messages leaves _RecordsReceived at 3 and
            ' _Records with indexes 0 to 2, each grown by ReDim Preserve. Any status not listed is
            ' ignored and raises no event.
            Select Case MH.strStatus

                Case "01" 'No records found.

                    ' A "01" status raises no event; it only restarts the batch with a one-element
                    ' array holding Nothing.
                    _RecordsReceived = 0
                    ReDim _Records(_RecordsReceived)

                Case "02" 'Got a record

                    _RecordsReceived += 1
                    ReDim Preserve _Records(_RecordsReceived - 1)
                    _Records(_RecordsReceived - 1) = strInfo
                    EntryPoint._frmMain.DisplayStatus("Receiving records..")

                    Exit Sub

                Case "03" 'End of records.

                    EntryPoint._frmMain.DisplayStatus("Received all records. Notifying Delegate..")

                    RaiseEvent NotifyReceiveComplete(sender, MH, strInfo, ServerReqStatus)

                Case "04" 'No records found.

                    EntryPoint._frmMain.DisplayStatus("No records found. Informing Delegate..")

                    RaiseEvent NotifyReceiveComplete(sender, MH, strInfo, ServerReqStatus)

            End Select
        End If

    End Sub

    Public Sub SCK_CB_ServerTimedOut(ByVal sender As Object) Implements ISocketCallback.SCK_CB_ServerTimedOut

        RaiseEvent NotifyServerTimeout(sender)
    End Sub

    ''' <summary>
    ''' Handles the class's own event with an empty body, so raising NotifyProcessCommand does
    ''' nothing inside the class, while outside subscribers still receive it.
    ''' </summary>
    Private Sub MMSocketCallBack_NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus) Handles Me.NotifyProcessCommand

    End Sub
End Class
