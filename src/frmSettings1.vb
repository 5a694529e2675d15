' Lets the user view and change a set of general settings. Load reads each stored value through
' QSSXDSProxy.SettingValue into one check box or radio pair. Save and Exit queues the same keys
' with AddSettingsUpdate, calls UpdateSettings and then closes the form. Toolbar and menu clicks
' all pass through cmdCentral, which uses a shared flag to block re-entry. The status bar shows
' user details, the date and a progress bar driven by events on the shared _SSCB object, whose
' handlers are swapped in and out by phase and removed when the form closes.
Imports TELTANORSystem

Public Class frmSettings1

#Region "Form Level Events"

    ''' <summary>
    ''' Stops the clock timer and then removes all three progress handlers, whatever phase the
    ''' rotation is in. For a default event, removing a handler that is not attached leaves the
    ''' event unchanged.
    ''' </summary>
    Private Sub frmSettings1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.tmrStatus.Enabled = False
        ' The shared status callback outlives the form, so its handlers are released here.
        RemoveHandler _SSCB.StartProgress, AddressOf StartProgressInStatusBar
        RemoveHandler _SSCB.Progress, AddressOf UpdateProgressinStatusBar
        RemoveHandler _SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
    End Sub

    ''' <summary>
    ''' Icon and display setup runs before the form registers for progress events, then ten stored
    ''' settings are read into the controls. Each read passes a default to SettingValue: 0 for the
    ''' start tab and 1 for the rest. The returned string decides the state of the control.
    ''' </summary>
    Private Sub frmSettings1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim strSetting As String

        ' This is called before the form attaches any progress handler, so it is never handled by
        ' this form's CloseProgressInStatusBar.
        Call TELTANORNetBase.TELTANORGlobal.CloseProgress()
        'setup status bar
        Me.tmrStatus.Enabled = True             'Turn on Clock
        Call UpdateDateTimeInfo()               'Show updated time on status bar
        '

        'icons for menus
        Call SetupMenuIcons()
        'setup toolbar icons Cancel - PrintScreen - Return Data
        Call SetupToolbar()
        'other icons
        Call SetUpOtherIcons()
        ' Clear the display
        Call ClearDisplay()

        'Link to global events
        Call RegisterEventDelegates()

        'Default Start Tab
        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "DEFAULTTAB", 0)
        ' Only the exact string "0" selects the setup tab; any other value, including a stored
        ' "1", selects the post tab.
        If strSetting = "0" Then
            Me.rdoDefaultSetup.Checked = True
        Else
            Me.rdoDefaultPost.Checked = True
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHAR", 1)
        ' A value counts as on only when it is exactly "1". The save routine writes "2" for off,
        ' so a saved off value reads back as "2" and leaves the box cleared. With the default of
        ' 1, a key that was never saved starts checked.
        If strSetting = "1" Then
            Me.chkARS010SearchAR.Checked = True
        Else
            Me.chkARS010SearchAR.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHXR", 1)
        If strSetting = "1" Then
            Me.chkARS010SearchXR.Checked = True
        Else
            Me.chkARS010SearchXR.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHRESERVE", 1)
        If strSetting = "1" Then
            Me.chkARS010SearchReserve.Checked = True
        Else
            Me.chkARS010SearchReserve.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHREVENUE", 1)
        If strSetting = "1" Then
            Me.chkARS010SearchRevenue.Checked = True
        Else
            Me.chkARS010SearchRevenue.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS010TYPE", 1)
        ' ARS010TYPE chooses between two radio buttons: "1" selects AR and anything else selects
        ' XR, matching the "1"/"2" written by cmdSaveandExit.
        If strSetting = "1" Then
            Me.rdoARS010AR.Checked = True
        Else
            Me.rdoARS010XR.Checked = True
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS010VIARESERVE", 1)
        If strSetting = "1" Then
            Me.chkARS010ViaReserve.Checked = True
        Else
            Me.chkARS010ViaReserve.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHAR", 1)
        If strSetting = "1" Then
            Me.chkARS020SearchAR.Checked = True
        Else
            Me.chkARS020SearchAR.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHXR", 1)
        If strSetting = "1" Then
            Me.chkARS020SearchXR.Checked = True
        Else
            Me.chkARS020SearchXR.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHRESERVE", 1)
        If strSetting = "1" Then
            Me.chkARS020SearchReserve.Checked = True
        Else
            Me.chkARS020SearchReserve.Checked = False
        End If

        strSetting = TELTANORSystem.TELTANORNetBase.QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHREVENUE", 1)
        If strSetting = "1" Then
            Me.chkARS020SearchRevenue.Checked = True
        Else
            Me.chkARS020SearchRevenue.Checked = False
        End If

    End Sub
#End Region

#Region "Form Setup, Status Bar, Toolbars and Header"
    ''' <summary>
    ''' Builds the status text from the user's year, district number and site; for example, year 25,
    ''' district 12 and site 3 give "Yr: 25 Dist: 12 Site: 3". It is called once from Load, and
    ''' tmrStatus_Tick is empty, so the date and time shown stay as they were when the form opened.
    ''' </summary>
    Private Sub UpdateDateTimeInfo()

        Me.tslDate.Text = Now.ToShortDateString
        Me.tslTime.Text = Now.ToShortTimeString

        Dim strUserInfo As String
        strUserInfo = "Yr: " & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear & " Dist: " & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserDiNo _
                        & " Site: " & TELTANORSystem.TELTANORNetBase.TELTANORClass.UserSite
        Me.tslInfo.Text = strUserInfo
    End Sub

    ''' <summary>
    ''' Only StartProgress is subscribed here. StartProgressInStatusBar attaches Progress and
    ''' CloseProgress later, so progress raised before a start event is not shown.
    ''' </summary>
    Private Sub RegisterEventDelegates()
        '
        'Progres Control in Status Bar
        'Start Progress in Status Bar and Shared object
        AddHandler _SSCB.StartProgress, AddressOf StartProgressInStatusBar
        '
    End Sub

#Region "Routines for Progress in Status Bar"

    ''' <summary>
    ''' The progress value goes straight into the ToolStripProgressBar, so it must lie between the
    ''' bar's Minimum and Maximum or the setter throws ArgumentOutOfRangeException back to whatever
    ''' raised the event.
    ''' </summary>
    Private Sub UpdateProgressinStatusBar(ByVal sender As Object, ByVal progress As Integer, ByVal MSG As String)
        'NOTE:  don't display message.  Routine is designed to allow for updating the message string to change progress message
        '       however, I want a consistent message throughout the program; therefore, msg is not changed at all and return is not used.

        tspStatus.Value = progress

        Return

    End Sub

    ''' <summary>
    ''' Progress handling rotates handlers. On start, this handler removes itself and subscribes to
    ''' Progress and CloseProgress, so a second StartProgress has no effect until
    ''' CloseProgressInStatusBar puts it back.
    ''' </summary>
    Private Sub StartProgressInStatusBar(ByVal sender As Object)
        RemoveHandler _SSCB.StartProgress, AddressOf StartProgressInStatusBar
        AddHandler _SSCB.Progress, AddressOf UpdateProgressinStatusBar
        AddHandler _SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        Me.tspStatus.Visible = True
    End Sub
    ''' <summary>
    ''' Reverses StartProgressInStatusBar: it drops the Progress and CloseProgress handlers,
    ''' re-attaches StartProgress so the next run is shown, and hides the bar.
    ''' </summary>
    Private Sub CloseProgressInStatusBar(ByVal sender As Object)
        RemoveHandler _SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        RemoveHandler _SSCB.Progress, AddressOf UpdateProgressinStatusBar
        AddHandler _SSCB.StartProgress, AddressOf StartProgressInStatusBar
        Me.tspStatus.Visible = False
    End Sub

#End Region

    Private Sub SetUpOtherIcons()

    End Sub

    Private Sub SetupMenuIcons()

    End Sub

    ''' <summary>
    ''' Each toolbar image is fetched by icon name from the shared icon store and converted with
    ''' ToBitmap.
    ''' </summary>
    Private Sub SetupToolbar()

        Me.tsbSaveandExit.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        Me.tsbCancel.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap   'Cancel
        Me.tsbPrintScreen.Image = TELTANORNetBase.TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap

    End Sub

    Private Sub ClearDisplay()

    End Sub

    ''' <summary>
    ''' Protected Friend, so derived forms and other code in the assembly can post a message. If
    ''' setting the label text throws, execution stops at Debugger.Break and the exception is not
    ''' passed to the caller.
    ''' </summary>
    Protected Friend Sub DisplayStatus(ByVal message As String)
        ' Show the message in the status bar.
        Try

            tslStatus.Text = message

        Catch ex As Exception
            Debugger.Break()
        End Try
    End Sub

#End Region

    Friend Sub LoadParms(ByVal strType As String)
    End Sub
#Region "Command Button Calls by Type"
    Private Sub cmdPrintScreen()
        ' The status message is set right after the print call and does not depend on anything
        ' returned from it.
        TELTANORNetBase.TELTANORFormPrinter.PrintForm(Me, True, True)
        modValidations.StatusBarSetMSG(Me.tslStatus, "Screen print has been routed to local printer")
    End Sub

    ''' <summary>
    ''' Re-entry guard shared by every command. A command can raise further events on the UI thread,
    ''' such as Close firing FormClosing, and a second command that arrives while one is running is
    ''' ignored rather than queued.
    ''' </summary>
    Dim blnIsCommandRunning As Boolean
    Private Sub cmdCentral(ByVal strCommand As String)
        If blnIsCommandRunning = True Then Exit Sub       'Prevent multiple activation
        blnIsCommandRunning = True
        Try
            ' Commands are matched by exact string. Toolbar clicks pass the button's Text, so each
            ' button's Text must read "SaveandExit", "Cancel" or "PrintScreen"; any other text
            ' matches no case and does nothing.
            Select Case strCommand
                Case "SaveandExit" : Call cmdSaveandExit()
                Case "Cancel" : Call cmdCancel()
                Case "PrintScreen" : Call cmdPrintScreen()
            End Select
        Finally
            ' Cleared even when the command throws, so later commands are not dropped.
            blnIsCommandRunning = False
        End Try
    End Sub

#Region "Command Buttons"

    ''' <summary>
    ''' Each control is turned into a string and queued with AddSettingsUpdate under the GENERAL
    ''' section, and UpdateSettings is called once after all ten are queued.
    ''' </summary>
    Private Sub cmdSaveandExit()
        Try


            Dim strSetting As String

            ' The default tab is the only key stored as "0"/"1" and the only one queued with True
            ' as the last argument; every other key uses "1" for on and "2" for off.
            If Me.rdoDefaultSetup.Checked = True Then
                strSetting = "0"
            Else
                strSetting = "1"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "DEFAULTTAB", strSetting, "main form - Default Tab", True)

            If Me.chkARS010SearchAR.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS010SEARCHAR", strSetting, "main form - Filter AR", False)

            If Me.chkARS010SearchXR.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS010SEARCHXR", strSetting, "main form - Filter XR", False)

            If Me.chkARS010SearchReserve.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS010SEARCHRESERVE", strSetting, "main form - Filter Reserve", False)

            If Me.chkARS010SearchRevenue.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS010SEARCHREVENUE", strSetting, "main form - Filter Revenue", False)

            If Me.rdoARS010AR.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS010TYPE", strSetting, "main form - Default Type", False)

            If Me.chkARS010ViaReserve.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS010VIARESERVE", strSetting, "main form - Default Via", False)

            If Me.chkARS020SearchAR.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS020SEARCHAR", strSetting, "main form - Default Type", False)

            If Me.chkARS020SearchXR.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS020SEARCHXR", strSetting, "main form - Default Type", False)

            If Me.chkARS020SearchReserve.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS020SEARCHRESERVE", strSetting, "main form - Default Via", False)

            If Me.chkARS020SearchRevenue.Checked = True Then
                strSetting = "1"
            Else
                strSetting = "2"
            End If
            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.AddSettingsUpdate("GENERAL", "ARS020SEARCHREVENUE", strSetting, "main form - Default Via", False)

            TELTANORSystem.TELTANORNetBase.QSSXDSProxy.UpdateSettings()

            ' The form closes only after UpdateSettings returns. If any step above throws, the
            ' catch skips the close, says the settings were not saved and the form stays open.
            Call cmdCancel()

        Catch ex As Exception
            ' The reason for the failure is shown through DisplayStatus, so the user can retry the
            ' save or cancel.
            DisplayStatus("Settings were not saved: " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Closing raises FormClosing, which stops the timer and detaches the progress handlers; this
    ''' runs while cmdCentral still holds its guard flag.
    ''' </summary>
    Private Sub cmdCancel()
        Me.Close()
    End Sub
#End Region
#End Region

#Region "MenuBar, Toolbar Ontrols and Timer Events"

    Private Sub tmrStatus_Tick(sender As Object, e As EventArgs) Handles tmrStatus.Tick

    End Sub

    ''' <summary>
    ''' Every toolbar item is routed by its displayed Text, so renaming a button's caption changes
    ''' which command it runs.
    ''' </summary>
    Private Sub tsMain_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsMain.ItemClicked
        Call cmdCentral(e.ClickedItem.Text)
    End Sub

    ''' <summary>
    ''' Menu items pass fixed command names, so they keep working whatever the toolbar captions say.
    ''' </summary>
    Private Sub mnuSaveandClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveandExit.Click
        Call cmdCentral("SaveandExit")
    End Sub

    Private Sub mnuPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click
        Call cmdCentral("PrintScreen")
    End Sub

    Private Sub mnuExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuExit.Click
        Call cmdCentral("Cancel")
    End Sub

#End Region

    ''' <summary>
    ''' Sets the caption on every repaint. If the first call throws, it is retried with the shorter
    ''' title "GLAR Settings"; an exception from the retry is not caught and leaves the Paint
    ''' handler.
    ''' </summary>
    Private Sub frmSettings1_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint

        Try
            TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, "GLAR (No Invoicing) Settings", _
                                               TELTANORNetBase.TELTANORClass.UserDiNo & " - " & TELTANORNetBase.TELTANORClass.UserDiName, "TELTANOR/OASIS")
        Catch ex As Exception
            TELTANORNetBase.CoreRoutines.SetupFormCaption(Me, "GLAR Settings", _
                                           TELTANORNetBase.TELTANORClass.UserDiNo & " - " & TELTANORNetBase.TELTANORClass.UserDiName, "TELTANOR/OASIS")
        End Try

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        ' Opens the About dialog directly rather than through cmdCentral, so the command guard
        ' does not block it.
        TELTANORSystem.GUI.GlobalDialogs.TELTANORAbout.LaunchAbout()
    End Sub
End Class
