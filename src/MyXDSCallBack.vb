' Turns the XDS proxy's callback interface into ordinary events, so a form can use Handles or
' AddHandler instead of implementing IXDSCallBack. Each interface method raises the matching event
' with the same arguments. The class keeps no state and does no work of its own, so the order and
' thread of the events are those of the proxy's calls.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.QSSXDSProxy

Public Class MyXDSCallBack
    Implements IXDSCallBack

    Public Event BadSessionID(ByVal sender As Object)
    Public Event DoneGettingMF(ByVal sender As Object)
    Public Event DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As SettingsEntryNET)
    Public Event DoneUpdatingSettings(ByVal sender As Object)
    Public Event MFStatus(ByVal sender As Object, ByVal currFileName As String)
    Public Event RequestSettingsStatus(ByVal sender As Object)

    Public Sub XDS_CB_BadSessionID(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_BadSessionID
        RaiseEvent BadSessionID(sender)
    End Sub

    Public Sub XDS_CB_DoneGettingMF(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_DoneGettingMF
        RaiseEvent DoneGettingMF(sender)
    End Sub

    ''' <summary>
    ''' The array is passed on as a reference, so every handler sees the same array the proxy
    ''' supplied.
    ''' </summary>
    Public Sub XDS_CB_DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingsEntryNET) Implements IXDSCallBack.XDS_CB_DoneGettingSettings
        RaiseEvent DoneGettingSettings(sender, settingsEntry)
    End Sub

    Public Sub XDS_CB_DoneUpdatingSettings(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_DoneUpdatingSettings
        RaiseEvent DoneUpdatingSettings(sender)
    End Sub

    Public Sub XDS_CB_MFStatus(ByVal sender As Object, ByVal currFileName As String) Implements IXDSCallBack.XDS_CB_MFStatus
        RaiseEvent MFStatus(sender, currFileName)
    End Sub

    Public Sub XDS_CB_RequestSettingsStatus(ByVal sender As Object) Implements IXDSCallBack.XDS_CB_RequestSettingsStatus
        RaiseEvent RequestSettingsStatus(sender)
    End Sub

End Class
