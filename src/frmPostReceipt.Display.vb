#Region "Namespaces"
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports System.Threading.Thread
Imports System.Windows.Forms
#End Region

Partial Public Class frmPostReceipt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Setting the flag also mirrors it into the status strip, showing "*" while it is True and an
    ''' empty label otherwise; reading it just returns booDirtyDetail.
    ''' </summary>
    Private Property IsDirty() As Boolean
        Get
            Return booDirtyDetail
        End Get
        Set(ByVal value As Boolean)
            booDirtyDetail = value
            If value = True Then
                tslDirtyFlag.Text = "*"
            Else
                tslDirtyFlag.Text = ""
            End If
        End Set
    End Property

    ''' <summary>
    ''' Stamps the status strip with the current date and time plus the UserYear, UserDiNo and
    ''' UserSite values; these are read once per call, so the strip changes only when this runs
    ''' again.
    ''' </summary>
    Private Sub UpdateDateTimeInfo()
        tslDate.Text = Now.ToShortDateString
        tslTime.Text = Now.ToShortTimeString
        tslInfo.Text = "Yr: " & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear & " Dist: " & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo & " Site: " & _
         TELTANORSystem.TELTANORNetBase.TELTANORClass.UserSite
    End Sub

    ''' <summary>
    ''' Only StartProgress is subscribed here; the other progress handlers attach and detach one
    ''' another as events arrive, so this must run before any progress is reported.
    ''' </summary>
    Private Sub RegisterEventDelegates()
        AddHandler EntryPoint._SSCB.StartProgress, AddressOf Me.StartProgressInStatusBar
    End Sub
    ''' <summary>
    ''' Removing before adding keeps a single CloseProgress subscription even though this runs on
    ''' every Progress event; otherwise each update would add one more handler.
    ''' </summary>
    Private Sub UpdateProgressinStatusBar(ByVal sender As Object, ByVal progress As Integer, ByVal MSG As String)
        RemoveHandler EntryPoint._SSCB.CloseProgress, AddressOf Me.CloseProgressInStatusBar
        AddHandler EntryPoint._SSCB.CloseProgress, AddressOf Me.CloseProgressInStatusBar
        Me.tspStatus.Value = progress
    End Sub

    ''' <summary>
    ''' Trades the StartProgress subscription for Progress, so a repeated start is ignored until
    ''' CloseProgress re-arms it, then shows the bar.
    ''' </summary>
    Private Sub StartProgressInStatusBar(ByVal sender As Object)
        RemoveHandler EntryPoint._SSCB.StartProgress, AddressOf Me.StartProgressInStatusBar
        AddHandler EntryPoint._SSCB.Progress, AddressOf Me.UpdateProgressinStatusBar
        Me.tspStatus.Visible = True
    End Sub
    ''' <summary>
    ''' Undoes StartProgressInStatusBar: stops progress updates, re-subscribes StartProgress for the
    ''' next run and hides the bar.
    ''' </summary>
    Private Sub CloseProgressInStatusBar(ByVal sender As Object)
        RemoveHandler EntryPoint._SSCB.Progress, AddressOf Me.UpdateProgressinStatusBar
        AddHandler EntryPoint._SSCB.StartProgress, AddressOf StartProgressInStatusBar
        Me.tspStatus.Visible = False
    End Sub

    Private Sub SetUpOtherIcons()
    End Sub

    Private Sub SetupMenuIcons()

    End Sub

    ''' <summary>
    ''' Each button's image comes from a named icon converted to a bitmap.
    ''' </summary>
    Private Sub SetupToolbar()
        Me.tsbSaveandExit.Image = GetTELTANORIcon("icoRETURN24").ToBitmap
        Me.tsbSaveandStay.Image = GetTELTANORIcon("icoDISJ24").ToBitmap
        Me.tsbCancel.Image = GetTELTANORIcon("icoCANCEL24").ToBitmap
        Me.tsbPrintScreen.Image = GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        Me.tsbNext.Image = GetTELTANORIcon("icoFORWARD24").ToBitmap
        Me.tsbPrev.Image = GetTELTANORIcon("icoREWIND24").ToBitmap
    End Sub
    ''' <summary>
    ''' Blanks the entry fields, except the date, which is reset to AppDateCurFY.App_date.
    ''' </summary>
    Private Sub ClearDisplay()
        Me.qmnypAmount.Text = ""

        Me.qnbrpDepositNo.Text = ""
        Me.qtxtpOUObject.Text = ""
        Me.qmnypOUAmount.Text = ""
        Me.qdtepDate.Value = AppDateCurFY.App_date
        Me.qtxtpDesc.Text = ""
    End Sub


End Class
