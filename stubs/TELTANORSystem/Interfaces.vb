' Stand-in for the maker's client framework: the interfaces the program implements or hands in.
Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>A master-file record that QSSXDSProxy.ReturnMFAsObjectDictionary can build.</summary>
    Public Interface IMasterfileRetriever
    End Interface

End Namespace

Namespace TELTANORSystem.TELTANORNetBase

    ''' <summary>Receives the application server's messages (replies and the ones the server starts).</summary>
    Public Interface ISocketCallback
        Sub SCK_CB_ErrorInfo(ByVal sender As Object, ByRef lngErrorNum As Integer, ByVal strErrorInformation As String)
        Sub SCK_CB_ProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        Sub SCK_CB_ServerTimedOut(ByVal sender As Object)
    End Interface

    ''' <summary>Receives the settings and master-file server's answers.</summary>
    Public Interface IXDSCallBack
        Sub XDS_CB_BadSessionID(ByVal sender As Object)
        Sub XDS_CB_DoneGettingMF(ByVal sender As Object)
        Sub XDS_CB_DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET)
        Sub XDS_CB_DoneUpdatingSettings(ByVal sender As Object)
        Sub XDS_CB_MFStatus(ByVal sender As Object, ByVal currFileName As String)
        Sub XDS_CB_RequestSettingsStatus(ByVal sender As Object)
    End Interface

    ''' <summary>Receives server progress and notices.</summary>
    Public Interface IServerStatus
        Sub NotifyClient(ByVal sender As Object, ByVal Msg As String)
        Sub NotifyCloseProgress(ByVal sender As Object)
        Sub NotifyStartProgress(ByVal sender As Object)
        Sub NotifyProgress(ByVal sender As Object, ByVal percentage As Integer, ByVal MSG As String)
    End Interface

    ''' <summary>Asked to end the program when the control centre says so.</summary>
    Public Interface ITerminator
        Sub TerminateApplication(ByVal sender As Object, ByVal reason As String)
    End Interface

End Namespace
