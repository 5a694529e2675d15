Imports System.IO
Imports System.Threading
Imports TELTANORSystem.TELTANORNetBase
Imports Xunit

''' <summary>The main window: start, command states, clear selection, the settings window, settings kept on exit, the
''' status bar menu and the server's messages, through the program as EntryPoint starts it.</summary>
Public Class MainWindowTests

    ''' <summary>
    ''' The program is started once for the whole run and never closed, so each test first closes
    ''' whatever an earlier failed test left open over the shared main window.
    ''' </summary>
    Public Sub New()
        CloseDialogs()
    End Sub

    ''' <summary>Runs the program in a process of its own (tests/Runner) against a server of its own.</summary>
    Private Shared Function RunProgram(ByVal server As ServerProcess, ByVal scenario As String, ByVal sid As String, Optional ByVal whenReady As Action = Nothing) As String
        ' The runner gets four arguments after its own path: the scenario name, the server's port,
        ' the session id and the print folder, with both paths quoted so spaces in them survive.
        Dim info As New ProcessStartInfo("mono", """" & ServerProcess.RepoPath("tests/Runner/bin/Debug/net48/VELLADEX.TestRunner.exe") & """ " & scenario & " " & server.Port & " " & sid & " """ & Path.Combine(server.WorkDir, "print") & """")
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        ' MONO_IOMAP set to all makes Mono resolve the child's file paths whatever their case or
        ' separator.
        info.EnvironmentVariables("MONO_IOMAP") = "all"
        Using child As Process = Process.Start(info)
            Dim output As New Text.StringBuilder
            ' Output is drained on a separate task so the child never stalls on a full stdout pipe
            ' while this thread waits for it to exit; whenReady runs on that task when the child
            ' prints "ready", so a test can act on the running child at a known point.
            Dim reading As Task = Task.Run(Sub()
                                               Dim line As String = child.StandardOutput.ReadLine()
                                               Do While line IsNot Nothing
                                                   output.AppendLine(line)
                                                   If line = "ready" AndAlso whenReady IsNot Nothing Then whenReady()
                                                   line = child.StandardOutput.ReadLine()
                                               Loop
                                           End Sub)
            ' After 60 s the child is killed; the reader then ends at the end of the stream, and
            ' waiting for it before the assert puts everything the child printed into the failure
            ' message.
            Dim ended As Boolean = child.WaitForExit(60000)
            If Not ended Then child.Kill()
            reading.Wait()
            Assert.True(ended, "the program did not end within 60 s; it printed:" & vbLf & output.ToString())
            ' The exit code is appended as a last line "exit=N", so callers can check a clean end
            ' with EndsWith("exit=0").
            Return output.ToString() & "exit=" & child.ExitCode
        End Using
    End Function

    ''' <summary>
    ''' Keeps only the settings lines of user ARCLERK from the server's pipe-separated settings
    ''' store in its work folder.
    ''' </summary>
    Private Shared Function SavedSettings(ByVal server As ServerProcess) As String()
        Return File.ReadAllLines(Path.Combine(server.WorkDir, "settings.txt")).Where(Function(l) l.StartsWith("ARCLERK|")).ToArray()
    End Function

    <Fact>
    Public Sub Start_SignsOnAndOpensTheMainWindowWithTheUsersDistrictYearAndRights()
        ' Reading App.Main starts the shared program on first use, signed on with session A1B2C3D4
        ' against the shared server's seed data.
        Dim main As frmMain = App.Main
        Assert.Equal("User: ARCLERK", OnUi(Function() main.tslUserSec.Text))
        Assert.Equal("Yr: 26 Dist: 05 Site: 01", OnUi(Function() main.tslInfo.Text))
        Assert.Equal(Today.ToShortDateString, OnUi(Function() main.tslDate.Text))
        Assert.Equal("GLAR - Accounts Receivable (No Invoicing) - 05 - NORTHWOOD SCHOOL DISTRICT (TELTANOR/OASIS)", OnUi(Function() main.Text))
        ' The fiscal year for year 26 begins on 1 July 2026; the date checks in the Post Receipts
        ' tests rest on this range.
        Assert.Equal(New Date(2026, 7, 1), AppDateCurFY.fy_date_beg)
        Assert.Equal("0101", COCASH)
        Assert.Equal("NNY0", __ProgOptARSCTL.Trim)
    End Sub

    <Fact>
    Public Sub Start_WithADistrictYearNotInTheDistrictMaster_SaysSoAndEnds()
        ' A server of its own, so the child's run cannot change the shared server's data.
        Using server As New ServerProcess()
            ' Session C3D4E5F6 signs on to a district/year missing from the seed data; the program
            ' must show the message and end before its main window appears.
            Dim output As String = RunProgram(server, "baddistrict", "C3D4E5F6")
            Assert.Contains("message: This district/year (09/26) does not exist in District Master", output)
            Assert.Contains("main window: False", output)
        End Using
    End Sub

    <Fact>
    Public Sub CommandStates_FollowTheStateAndTheUsersRights()
        Dim main As frmMain = App.Main
        ' Selecting a tab puts it in state 4 (Inspect).
        OnUi(Sub() main.SSTMain.SelectedIndex = 1)
        ' Moving away and back makes the selection happen even when the first tab was already
        ' selected.
        OnUi(Sub() main.SSTMain.SelectedIndex = 0)
        Assert.True(OnUi(Function() main.tsbAdd.Enabled AndAlso main.tsbChange.Enabled AndAlso main.tsbDelete.Enabled AndAlso Not main.tsbInspect.Enabled))
        ' ClickTool only posts the click, so the WaitUntil that follows is what makes sure the
        ' command has run before the states are read.
        ClickTool(main.tsbChange)
        WaitUntil(Function() main.tspOption.Text = "Change")
        Assert.True(OnUi(Function() main.tsbInspect.Enabled AndAlso Not main.tsbAdd.Enabled AndAlso Not main.tsbChange.Enabled AndAlso Not main.tsbDelete.Enabled))
        ' The tab's state is kept as a number in Tabstates.ARS010, which must match
        ' OptionType.Change.
        Assert.Equal(OptionType.Change, CType(Tabstates.ARS010, OptionType))
        ClickTool(main.tsbInspect)
        WaitUntil(Function() main.tspOption.Text = "Inspect")
        OnUi(Sub() main.SSTMain.SelectedIndex = 1)
        Assert.True(OnUi(Function() main.tsbSearch.Enabled AndAlso main.tsbClearSelection.Enabled AndAlso Not main.tsbAdd.Enabled))
        ' The first tab is selected again so later tests start from it.
        OnUi(Sub() main.SSTMain.SelectedIndex = 0)

        Using server As New ServerProcess()
            ' Session B2C3D4E5 signs on a user who may use none of the four commands; the first
            ' line starting with add= or exit= is compared, so a child that ended early fails
            ' showing its exit code instead of Nothing.
            Dim lines() As String = RunProgram(server, "rights", "B2C3D4E5").Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Assert.Equal("add=False change=False delete=False inspect=False", lines.FirstOrDefault(Function(l) l.StartsWith("add=") OrElse l.StartsWith("exit=")))
            ' On a fresh start both tabs' filters are empty.
            Assert.Contains("filters=18991231 ????????????? 18991231", lines)
        End Using
    End Sub

    <Fact>
    Public Sub ClearSelection_EmptiesTheFiltersAndTakesTheTypesFromTheSettings()
        Dim main As frmMain = App.Main
        OnUi(Sub()
                 ' Filters are filled first so that Clear Selection has something to empty.
                 main.SSTMain.SelectedIndex = 0
                 main.ARS010qtxtFromRecNum.Text = "000101"
                 main.ARS010qtxtDesc.Text = "TAX"
                 main.ARS010qdteFromDate.Value = New Date(2026, 9, 1)
                 main.ARS010chkTypeAR.Checked = False
             End Sub)
        ClickTool(main.tsbClearSelection)
        WaitUntil(Function() main.ARS010qtxtFromRecNum.Text = "")
        Assert.Equal("", OnUi(Function() main.ARS010qtxtDesc.Text))
        ' A cleared date field holds 12/31/1899.
        Assert.Equal(#12/31/1899#, OnUi(Function() main.ARS010qdteFromDate.DateOnScreen))
        ' The AR type box takes the saved GENERAL/ARS010SEARCHAR value and is ticked only when
        ' that value is "1".
        Assert.Equal(QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHAR", 1) = "1", OnUi(Function() main.ARS010chkTypeAR.Checked))
        Assert.Equal("?????????????", OnUi(Function() main.ARS010qactAccount.ClipText))
    End Sub

    <Fact>
    Public Sub SettingsWindow_SavesTheDefaultsThatTheMainWindowThenUses()
        Dim main As frmMain = App.Main
        ' Post is used because the settings window is modal and Invoke would not return until it
        ' closes.
        Post(Sub() main.mnuSettings.PerformClick())
        Dim settings As frmSettings1 = WaitForForm(Of frmSettings1)()
        OnUi(Sub() settings.chkARS010SearchXR.Checked = False)
        ClickTool(settings.tsbSaveandExit)
        WaitUntil(Function() Not settings.Visible)
        ' An unticked box is saved as "2"; the settings line reaches the server's file later,
        ' hence the WaitUntil.
        Assert.Equal("2", QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHXR", 1))
        WaitUntil(Function() SavedSettings(App.Server).Contains("ARCLERK|QFINANCE|GLAR|GENERAL|ARS010SEARCHXR|2"))
        OnUi(Sub() main.SSTMain.SelectedIndex = 0)
        ' Clear Selection now takes the XR type box from the new setting, so it ends up unticked.
        ClickTool(main.tsbClearSelection)
        WaitUntil(Function() Not main.ARS010chkTypeXR.Checked)

        Post(Sub() main.mnuSettings.PerformClick())
        settings = WaitForForm(Of frmSettings1)()
        Assert.False(OnUi(Function() settings.chkARS010SearchXR.Checked))
        ' The XR default is ticked again so later tests see the seeded default.
        OnUi(Sub() settings.chkARS010SearchXR.Checked = True)
        ' The default via box is the reserve one: ticked, Add opens with Via Revenue unticked.
        Assert.Equal("Via Reserve", OnUi(Function() settings.chkARS010ViaReserve.Text))
        OnUi(Sub() settings.chkARS010ViaReserve.Checked = True)
        ClickTool(settings.tsbSaveandExit)
        WaitUntil(Function() Not settings.Visible)
        ClickTool(main.tsbAdd)
        Dim add As frmArSetup = WaitForForm(Of frmArSetup)()
        Assert.False(OnUi(Function() add.chkRevenue.Checked))
        ' The Add window stays open over the main window unless it is closed here.
        CloseDialogs()
    End Sub

    <Fact>
    Public Sub Exit_SavesWindowPlaceAndColumnOrderWhichTheNextStartApplies_OrClearsThemWhenAsked()
        Using server As New ServerProcess()
            ' A saved window place and start tab are put in the seed before the child starts;
            ' "reload" makes the server read its files again, and since the console gets no reply,
            ' the sleep gives it time.
            File.AppendAllText(Path.Combine(server.WorkDir, "settings.txt"), "ARCLERK|QFINANCE|GLAR|GENERAL|FRMMAINLOCSIZE|40,30,900,600" & vbLf &
                               "ARCLERK|QFINANCE|GLAR|GENERAL|DEFAULTTAB|1" & vbLf)
            server.ConsoleCommand("reload")
            Thread.Sleep(500)
            ' The "exit" scenario prints where the window opened and which tab it started on, then
            ' leaves through Exit, which saves the settings.
            Dim output As String = RunProgram(server, "exit", "A1B2C3D4")
            Assert.Contains("place 40,30", output)
            Assert.Contains("start tab 1", output)
            Assert.EndsWith("exit=0", output.Trim)
            Dim saved As String() = SavedSettings(server)
            Assert.Contains("ARCLERK|QFINANCE|GLAR|GENERAL|FRMMAINLOCSIZE|40,30,900,600", saved)
            ' The runner prints the first grid's column order after "column1 " (8 characters,
            ' hence Substring(8)); the same text must be saved under frmMain-ARS010qgrdSetUp1.
            Dim column1 As String = output.Split({vbCr, vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(l) l.StartsWith("column1 ")).Substring(8)
            Assert.Contains("ARCLERK|QFINANCE|GLAR|GENERAL|frmMain-ARS010qgrdSetUp1|" & column1, saved)

            ' "clearexit" leaves asking for the saved settings to be cleared, so no ARCLERK line
            ' may remain, the ones added above included.
            Assert.EndsWith("exit=0", RunProgram(server, "clearexit", "A1B2C3D4").Trim)
            Assert.Empty(SavedSettings(server))
        End Using
    End Sub

    <Fact>
    Public Sub StatusBarMenu_ShowStatusAndAbout()
        Dim main As frmMain = App.Main
        OnUi(Sub() main.tslStatus.Text = "Receivable 000101 saved")
        OnUi(Sub() main.cmsStatus_Copy.PerformClick())
        Assert.Equal("Receivable 000101 saved", OnUi(Function() Clipboard.GetText()))
        OnUi(Sub() main.cmsStatus_Clear.PerformClick())
        Assert.Equal("", OnUi(Function() main.tslStatus.Text))

        ' PerformClick through OnUi returns here, while the status window's open form is looked up
        ' by name.
        OnUi(Sub() main.mnuShowStatus.PerformClick())
        Dim status As Form = Nothing
        WaitUntil(Function()
                      status = Application.OpenForms.Cast(Of Form)().FirstOrDefault(Function(f) f.Name = "TELTANORStatusWindow" AndAlso f.Visible)
                      Return status IsNot Nothing
                  End Function)
        OnUi(Sub() status.Close())

        ' About is modal, so its click is posted and the test waits for the window; setting
        ' DialogResult closes it.
        Post(Sub() main.AboutToolStripMenuItem.PerformClick())
        Dim about As Form = WaitForForm(Of TELTANORSystem.GUI.GlobalDialogs.TELTANORAbout)()
        OnUi(Sub() about.DialogResult = DialogResult.OK)
    End Sub

    <Fact>
    Public Sub ServerStartedMessages_ReloadTheMasterFilesAndTerminateTheProgram()
        Dim main As frmMain = App.Main
        Dim districtFile As String = Path.Combine(App.Server.WorkDir, "DISTRICT.txt")
        ' The district is renamed in the shared server's copy of its data; after "reload", the
        ' program must take the new name without a restart, and its main window must stay usable.
        File.WriteAllText(districtFile, File.ReadAllText(districtFile).Replace("NORTHWOOD SCHOOL DISTRICT", "NORTHWOOD UNIFIED SCHOOLS"))
        App.Server.ConsoleCommand("reload")
        WaitUntil(Function() objDistrict.Name = "NORTHWOOD UNIFIED SCHOOLS")
        Assert.True(OnUi(Function() main.Visible AndAlso main.Enabled))

        Using server As New ServerProcess()
            ' The terminate message is sent only once the child prints "ready"; the child must
            ' then end by itself with exit code 0.
            Dim output As String = RunProgram(server, "terminate", "A1B2C3D4", Sub() server.ConsoleCommand("terminate closing for maintenance"))
            Assert.EndsWith("exit=0", output.Trim)
        End Using
    End Sub

End Class
