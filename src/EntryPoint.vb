' Starts the desktop application: main installs exception handlers, builds the command-line
' dictionary, registers the main form and callback objects, sets up communications, requests
' settings and then spins a DoEvents loop before loading user security and running the main form.
' Settings and master files arrive through events on the XDS callback object. _XDSCB_DoneGettingMF
' fills the module-level master-file dictionaries and sets _ReadyToShowForm, or sets _KillTheApp
' to abort startup. Those two flags are the only link between main's wait loop and the event
' handlers, so the order of steps in main matters.
Imports TELTANORSystem
Imports TELTANORSystem.TELTANORNetBase

Module EntryPoint


    ''' <summary>
    ''' Set to True by the master-file handler whether processing succeeds or fails; main's wait
    ''' loop ends only when it becomes True.
    ''' </summary>
    Private _ReadyToShowForm As Boolean = False
    ''' <summary>
    ''' Set only when the user's district/year is absent from the district master; it makes main
    ''' return before the form is shown.
    ''' </summary>
    Private _KillTheApp As Boolean = False
    Friend _QStartup As New TELTANORStartup()
    Friend _frmMain As frmMain

    ''' <summary>
    ''' Value-type structure filled in main with the App, Module and Task names and then copied into
    ''' the client socket proxy's TaskInfo.
    ''' </summary>
    Friend _TaskInformation As ConstantsAndStructures.TELTANORDataStructures.ServerTaskInfo

    Friend _MySocketProxy As TELTANORSocketProxy
    Friend _MMSocketProxy As TELTANORSocketProxy
    ''' <summary>
    ''' The Handles clauses below bind to events on these instances, and main also passes the same
    ''' instances to TELTANORGlobal's Register methods.
    ''' </summary>
    Friend WithEvents _SCB As New MySocketCallBack()
    Friend WithEvents _XDSCB As New MyXDSCallBack()
    Friend WithEvents _SSCB As New MyServerStatusCallBack()

    Friend WithEvents _mmscb As New MMSocketCallBack()

    ''' <summary>
    ''' Exception handlers are attached first so that failures anywhere in startup are routed to the
    ''' exception manager. After that, each step depends on the one before it: registration,
    ''' communications, settings request, the wait for master files, user security and then the
    ''' message loop.
    ''' </summary>
    Public Sub main(ByVal cmdArgs() As String)

        AddHandler AppDomain.CurrentDomain.UnhandledException, AddressOf TELTANORExceptionManager.TELTANORUnhandledApplicationExceptionHandler
        AddHandler Application.ThreadException, AddressOf TELTANORExceptionManager.TELTANORThreadExceptionHandler

        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Initializing...", 10, True, False, 0)


        ' Make sure application is on-line and do other initializations!

        _frmMain = New frmMain
        Application.EnableVisualStyles()
        ' With arguments, they are joined with single spaces into one string, and the dictionary
        ' is replaced only if parsing succeeds. Without arguments, PORT and SID are read from
        ' string resources instead.
        If cmdArgs.Length > 0 Then
            If TELTANORCommandLineParser.ParseCmdLineString(Join(cmdArgs, " ")) Then
                TELTANORGlobal.CmdLineDictionary = TELTANORCommandLineParser.GetCmdLineKeyPairs
            End If
        Else
            TELTANORGlobal.CmdLineDictionary.Add("PORT", TELTANORGlobal.GetTELTANORStringRes("PORT"))
            TELTANORGlobal.CmdLineDictionary.Add("SID", TELTANORGlobal.GetTELTANORStringRes("SID"))
        End If
        ' The form and the callbacks are registered before TELTANORStartUp and SetupQCC run, so
        ' those calls can already reach them.
        TELTANORClass.RegisterMainForm(_frmMain)

        TELTANORGlobal.RegisterTerminator(_frmMain)
        TELTANORGlobal.RegisterSocketCallBack(_SCB)
        TELTANORGlobal.RegisterXDSCallBack(_XDSCB)
        TELTANORGlobal.RegisterClientServerStatusCallBack(_SSCB)
        TELTANORGlobal.ApplicationFriendlyName = "GLAR - Accounts Receivable (No Invoicing)"

        TELTANORStartup.TELTANORStartUp(False, 9, -1)
        TELTANORStartup.SetupQCC()

        If Application.OpenForms.Count > 0 Then TELTANORGlobal.AddStatus(1, "Setup communication to TELTANORControlCenter")

        ' We can use this to specify the required services
        With _TaskInformation
            .Task_App = "GLD"
            .Task_Module = "GLD"
            .Task_Task = "GENERAL"
        End With
        ' Communications are set up with the task info before ClientSocket is read, and the proxy
        ' then receives the same task info.
        _QStartup.SetupComms(_TaskInformation, "QFINANCE", "GLAR")
        _MySocketProxy = TELTANORStartup.ClientSocket
        _MySocketProxy.TaskInfo = _TaskInformation
        LoadMasterFiles()

        Application.DoEvents()
        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Requesting settings to XDS..", 20, True, False, 0)

        ' This means settings retrieval process has begun.  When callback for doneGettingSettings is fired, initializing flag will be set to false and we can then proceed to load MFs.

        TELTANORStartup.GetSettings(TELTANORClass.UserName, "QFINANCE", "GLAR", "GENERAL", "", False, False)

        Application.DoEvents()
        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Waiting for settings..", 40, True, False, 0)
        ' Pumping messages here lets the XDS callbacks run on this thread. There is no timeout, so
        ' startup waits until _XDSCB_DoneGettingMF sets one of the flags. If it sets the kill
        ' flag, main returns and Application.Run is never reached.
        Do Until _ReadyToShowForm = True
            Windows.Forms.Application.DoEvents()
            If _KillTheApp Then Exit Sub
        Loop
        Application.DoEvents()
        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Received Settings..", 50, True, False, 0)
        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Requesting UserSec from XDS..", 60, True, False, 0)
        ' User security is requested only after settings and master files have been processed.
        GetUserSecurity()
        Application.DoEvents()
        TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Received User Security. Setting up main form..", 70, True, False, 0)
        Application.Run(_frmMain)
    End Sub

    ''' <summary>
    ''' Each security set is loaded inside its own Try, so a failed request for one set does not
    ''' stop the others from loading. Errors are discarded without logging, and startup continues
    ''' regardless.
    ''' </summary>
    Friend Sub GetUserSecurity()
        Try
            TELTANORClass.ProcessRequestForUSERSEC("ARS010", 1, 70)
            UserSecurity.ARS010.LoadUserSec(TELTANORClass.ProcessRequestForUSERSEC("ARS010", 1, 70))
        Catch ex As Exception
        End Try
        Try
            UserSecurity.ARS011.LoadUserSec(TELTANORClass.ProcessRequestForUSERSEC("ARS011", 1, 70))
        Catch ex As Exception
        End Try
        Try
            UserSecurity.ARS020.LoadUserSec(TELTANORClass.ProcessRequestForUSERSEC("ARS020", 1, 70))
        Catch ex As Exception
        End Try
        Try
            UserSecurity.ARS021.LoadUserSec(TELTANORClass.ProcessRequestForUSERSEC("ARS021", 1, 70))
        Catch ex As Exception
        End Try

    End Sub
#Region "Exception Handlers"

    ''' <summary>
    ''' Logs the exception, offers to send it, optionally shows the details and then offers to
    ''' close. Choosing Yes at the last prompt runs End, which stops the process at once. The outer
    ''' Try swallows any error raised while reporting, so this handler itself never throws.
    ''' </summary>
    Private Sub ThreadExceptionHandler(ByVal sender As Object, ByVal e As System.Threading.ThreadExceptionEventArgs)
        Try
            Dim exception As Exception = e.Exception
            Dim strException As String = TELTANORExceptionManager.GetExceptionDetail(exception)
            Dim strMsg As String = "An exception has occurred in the program. " & vbCrLf & vbCrLf & _
               "Would you like to let TELTANOR know about this?" & vbCrLf & vbCrLf
            TELTANORExceptionManager.LogException(exception, False)
            If MsgBox(strMsg, MsgBoxStyle.Critical Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                TELTANORExceptionManager.EmailException(exception)
                If MsgBox("Would you like to see the exception information?", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    MsgBox("Exception Information:" & vbCrLf & vbCrLf & _
                           strException & vbCrLf, MsgBoxStyle.Information)
                End If
            End If
            If MsgBox("Would you like to close the program? (Recommended)", MsgBoxStyle.Information Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                End
            End If
        Catch threadExceptionEx As Exception

        End Try
    End Sub

#End Region


    ''' <summary>
    ''' Every master file follows the same pattern: clear the options, add key or list field
    ''' definitions, call SetupMF, then return the rows. Progress moves from 90 to 95 as each file
    ''' is done.
    ''' </summary>
    Private Sub _XDSCB_DoneGettingMF(ByVal sender As Object) Handles _XDSCB.DoneGettingMF
        Dim strDistrictKey As String
        Dim dctOptions As New Dictionary(Of String, Object)

        Try

            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Master files received. Processing master files..", 90, True, False, 0)

            dctOptions.Clear()
            dctOptions.Add("KeyFieldsNET", QSSXDSProxy.SetListDisplay("No", 1, 2, "", "00", "YrNo", 1, 2, "", "00", "", 0, 0, "", "", "", 0, 0, "", ""))
            QSSXDSProxy.SetupMF("GLDSYS.DISTRICT", "DISTRICT1", dctOptions, "No", "No", "Yes", "YrNo", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
            ' Key fields No and YrNo define the dictionary keys, and the lookup below must produce
            ' a key in the same form.
            dctDistrict = QSSXDSProxy.ReturnMFAsObjectDictionary(dctOptions, New Databases.GLDSYS.DISTRICT(Nothing), _MySocketProxy.ServerDataType)

            ' The key is built by concatenating the user's district number and year, with no
            ' separator.
            strDistrictKey = TELTANORClass.UserDiNo & TELTANORClass.UserYear

            ' On a missing district/year, only _KillTheApp is set before the early exit. main's
            ' loop checks that flag after each DoEvents and returns.
            If dctDistrict.ContainsKey(strDistrictKey) = False Then
                MsgBox("This district/year (" & String.Format("{0:00}", TELTANORClass.UserDiNo) & "/" & String.Format("{0:00}", TELTANORClass.UserYear) & ") does not exist in District Master " & vbCr & "Shutting down...")
                _KillTheApp = True
                Exit Sub
            End If
            objDistrict = CType(dctDistrict(strDistrictKey), Databases.GLDSYS.DISTRICT)

            dctOptions.Clear()
            ' Second setup of the same table, narrowed by SetSelection to the user's district,
            ' with Name as the list field and No as the tag field.
            dctOptions.Add("SetSelectionNET01", QSSXDSProxy.SetSelection("No", TELTANORClass.UserDiNo(), 1, 2, "00", True))
            dctOptions.Add("ListFieldsNET", QSSXDSProxy.SetListDisplay("Name", 1, 30, "", "", "", 0, 0, "", "", "", 0, 0, "", "", "", 0, 0, "", ""))
            dctOptions.Add("TagFieldsNET", QSSXDSProxy.SetListDisplay("No", 1, 2, "", "00", "", 0, 0, "", "", "", 0, 0, "", "", "", 0, 0, "", ""))
            QSSXDSProxy.SetupMF("GLDSYS.DISTRICT", "DISTRICT2", dctOptions, "No", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Master files received. Done processing District.", 91, True, False, 0)
            '
            ' No more district masterfiles coming.


            QSSXDSProxy.ReturnMFAsArrayDictionary(dctOptions, False)


            dctOptions.Clear()
            dctOptions.Add("KeyFieldsNET", QSSXDSProxy.SetListDisplay("FieldId", 1, 4, "", "", "", 0, 0, "", "", "", 0, 0, "", "", "", 0, 0, "", ""))
            QSSXDSProxy.SetupMF("GLDSYS.M_FIELD_MASTER", "M_FIELD_MASTER1", dctOptions, "FieldId", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
            dctMFieldMaster = QSSXDSProxy.ReturnMFAsObjectDictionary(dctOptions, New Databases.GLDSYS.M_FIELD_MASTER, _MySocketProxy.ServerDataType)

            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Master files received. Done processing M_FIELD_MASTER.", 92, True, False, 0)


            'Get Program options for GL010
            dctOptions.Clear()
            dctOptions.Add("KeyFieldsNET", QSSXDSProxy.SetListDisplay("DiNo", 1, 2, "", "", "PgName", 0, 0, "", "", "", 0, 0, "", "", "", 0, 0, "", ""))
            QSSXDSProxy.SetupMF("GLDSYS.PROGRAM_OPTION", "PROGRAM_OPTION1", dctOptions, "DiNo", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
            dctProgramOption = QSSXDSProxy.ReturnMFAsObjectDictionary(dctOptions, New Databases.GLDSYS.PROGRAM_OPTION, _MySocketProxy.ServerDataType)

            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Master files received. Done processing PROGRAM_OPTION.", 93, True, False, 0)

            dctOptions.Clear()
            dctOptions.Add("KeyFieldsNET", QSSXDSProxy.SetListDisplay("Key", 1, 2, "", "", "", 0, 0, "", "", "", 0, 0, "", "", "", 0, 0, "", ""))
            QSSXDSProxy.SetupMF("GLDSYS.CSSF_OPTION", "CSSF_OPTION1", dctOptions, "Key", "No", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "Yes", "Yes", "NO VALUE!", "")
            ' Only the entry keyed "00" of the CSSF option master is kept.
            objCSSFOption = CType(QSSXDSProxy.ReturnMFAsObjectDictionary(dctOptions, New Databases.GLDSYS.CSSF_OPTION, _MySocketProxy.ServerDataType)("00"), Databases.GLDSYS.CSSF_OPTION)

            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Done getting settings. Launching application..", 95, True, False, 0)

            ' Set last, so main resumes only after every dictionary above has been assigned.
            _ReadyToShowForm = True
        Catch ex As Exception
            ' Any failure while processing master files is reported and still releases the wait
            ' loop. Startup then continues with whichever dictionaries were filled before the error.
            TELTANORExceptionManager.LogException(ex, True)
            ' Any failure above is logged and still releases the wait loop. Startup then continues
            ' with whatever was assigned before the error.
            _ReadyToShowForm = True
        End Try
    End Sub

    ''' <summary>
    ''' Acts only while booInitializing is True, so settings callbacks that arrive after startup
    ''' change nothing.
    ''' </summary>
    Private Sub _XDSCB_DoneGettingSettings(ByVal sender As Object, ByVal settingsEntry() As QSSXDSProxy.SettingsEntryNET) Handles _XDSCB.DoneGettingSettings
        If booInitializing = True Then
            TELTANORGlobal.ShowProgress(TELTANORGlobal.ApplicationFriendlyName, "Done getting settings. getting Master Files..", 80, True, False, 0)
            booInitializing = False      'No longer initializing, we can now ready to load master files.
        End If
    End Sub
    ''' <summary>
    ''' Forwards every server command unchanged. Because MH is passed ByRef, any change
    ''' ProcessServerCommands makes to it reaches the caller.
    ''' </summary>
    Private Sub _SCB_NotifyProcessCommand(ByVal sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo As String, ByVal ServerReqStatus As TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus) Handles _SCB.NotifyProcessCommand

        ProcessServerCommands(sender, MH, strInfo, ServerReqStatus)

    End Sub


End Module
