' Edits one expected receivable record on a Windows Forms dialog, either as an XR record or as an
' accrual (AR) record, in Add, Change or Inspect mode. The main form opens it through LoadParms.
' LoadParms records the mode, reads permissions, fills the controls from a D_AR_EXPECTED object
' and sets what may be edited. Saving runs ValidateAllfields and then SaveData, which can number a
' new record from an odometer, send it to the server, post a balance entry and push the result
' back into the main form's grid. Every server exchange follows the same pattern: clear
' booServerResponse, call SendCommand, then read booValidRecord and strRetMsg once ServerResponse
' returns True. A background worker polls the external account lookup and hands the chosen account
' back to the UI thread through BeginInvoke.
Imports System.ComponentModel
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.Databases
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.ConstantsAndStructures

''' <summary>
''' Next and Prev walk the main form's ARS010qgrdSetUp grid. Each grid row's Tag carries the record
''' object, and a successful save updates that grid through ReturnARSetupData or
''' AddToARS010SetupGrid.
''' </summary>
Public Class frmArSetup
    ''' <summary>
    ''' While True, MoveCursor asks before leaving the current record. MoveCursor clears it whenever
    ''' the move goes ahead.
    ''' </summary>
    Private booDirtyDetail As Boolean
    ''' <summary>
    ''' "XR" selects the XR server commands, the AS odometer and the ARS011 permissions. Any other
    ''' value is handled as accrual (odometer AR, ARS010). LoadParms sets it, and the type radio
    ''' handlers overwrite it.
    ''' </summary>
    Private pARTypein As String
    ''' <summary>
    ''' Mode set by LoadParms. It decides which LoadParms branch runs, whether ValidateAllfields
    ''' checks for duplicate numbers and what SaveData does after a successful store. MoveCursor
    ''' passes it back to LoadParms unchanged.
    ''' </summary>
    Private pStatein As Declarations.OptionType
    ''' <summary>
    ''' Composite format such as "{0:0000}", built in LoadParms from the district's object field
    ''' length. Every place that shows an object number zero-fills it with this format.
    ''' </summary>
    Private strObjFormat As String

    ''' <summary>
    ''' Permission flags filled by GetUsersecs. They decide which type radios can be chosen and
    ''' which are pre-checked when adding.
    ''' </summary>
    Private _canAddARS010 As Boolean
    Private _canAddARS011 As Boolean
    Private _canChangeARS010 As Boolean
    Private _canChangeARS011 As Boolean

    ''' <summary>
    ''' The timer stops and the status-bar handlers are released before any lookup is cancelled, so
    ''' no progress event reaches controls that are being disposed.
    ''' </summary>
    Private Sub frmArSetup_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing

        tmrStatus.Enabled = False
        ' The shared status callback outlives the form, so its handlers are released here.
        RemoveHandler EntryPoint._SSCB.StartProgress, AddressOf StartProgressInStatusBar
        RemoveHandler EntryPoint._SSCB.Progress, AddressOf UpdateProgressinStatusBar
        RemoveHandler EntryPoint._SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        ' A lookup still running is ended in three steps: close its window, request cancellation,
        ' and store the sentinel that the DoWork polling loop treats as an order to quit. Errors
        ' are swallowed so the form still closes.
        Try
            If BackgroundWorkerAR.IsBusy Then
                If BackgroundWorkerAR.WorkerSupportsCancellation Then
                    GLLookupWrapper.CloseLookup()
                    BackgroundWorkerAR.CancelAsync()
                    GLLookupWrapper.AccountReturned = "CancellationHasBeenMandated"
                End If
            End If
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Load prepares the status bar and toolbar before any server traffic. It subscribes only
    ''' StartProgress; the Progress and CloseProgress handlers are attached later by
    ''' StartProgressInStatusBar.
    ''' </summary>
    Private Sub frmArSetup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TELTANORGlobal.CloseProgress()
        tmrStatus.Enabled = True
        UpdateDateTimeInfo()
        SetupMenuIcons()
        SetupToolbar()
        SetUpOtherIcons()
        RegisterEventDelegates()

        ' Asks the server to prepare account mapping for the user's district and year. The Boolean
        ' result is not used here, and a failure only shows a status message.
        If booDoMapping Then
            SetUpAccountMapping(TELTANORClass.UserDiNo, TELTANORClass.UserYear)
        End If

        ' If building the long caption throws, the form falls back to the short caption so loading
        ' continues.
        Try
            CoreRoutines.SetupFormCaption(Me, "GLAR - Set Up Receivables", TELTANORClass.UserDiNo & " - " & TELTANORClass.UserDiName, "TELTANOR/OASIS")
        Catch
            CoreRoutines.SetupFormCaption(Me, "GLAR", TELTANORClass.UserDiNo & " - " & TELTANORClass.UserDiName, "TELTANOR/OASIS")
        End Try

    End Sub

    ''' <summary>
    ''' Writes the current date and time once, plus a line giving the user's year, district and
    ''' site.
    ''' </summary>
    Private Sub UpdateDateTimeInfo()
        tslDate.Text = Now.ToShortDateString
        tslTime.Text = Now.ToShortTimeString
        Dim strInfo As String = "Yr: " & TELTANORClass.UserYear & " Dist: " & TELTANORClass.UserDiNo & " Site: " & TELTANORClass.UserSite
        tslInfo.Text = strInfo
    End Sub

    ''' <summary>
    ''' Only StartProgress is subscribed at first. Subscribing Progress and CloseProgress here as
    ''' well would let them fire before any run has started.
    ''' </summary>
    Private Sub RegisterEventDelegates()
        AddHandler EntryPoint._SSCB.StartProgress, AddressOf StartProgressInStatusBar
    End Sub

    ''' <summary>
    ''' The three progress handlers swap in and out so that StartProgress and Progress are never
    ''' both subscribed. Start arms Close once a run, and Close re-arms Start for the next run.
    ''' </summary>
    Private Sub UpdateProgressinStatusBar(sender As Object, progress As Integer, MSG As String)
        ' The value must lie within the progress bar's Minimum and Maximum, or the
        ' ToolStripProgressBar setter throws.
        tspStatus.Value = progress
    End Sub

    ''' <summary>
    ''' Runs once at the start of a progress run. It removes itself so a second start does not
    ''' subscribe Progress twice, then shows the bar.
    ''' </summary>
    Private Sub StartProgressInStatusBar(sender As Object)
        RemoveHandler EntryPoint._SSCB.StartProgress, AddressOf StartProgressInStatusBar
        AddHandler EntryPoint._SSCB.Progress, AddressOf UpdateProgressinStatusBar
        AddHandler EntryPoint._SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        tspStatus.Visible = True
    End Sub

    ''' <summary>
    ''' Ends a run. It unhooks Progress and CloseProgress, re-arms StartProgress for the next run
    ''' and hides the bar.
    ''' </summary>
    Private Sub CloseProgressInStatusBar(sender As Object)
        RemoveHandler EntryPoint._SSCB.CloseProgress, AddressOf CloseProgressInStatusBar
        RemoveHandler EntryPoint._SSCB.Progress, AddressOf UpdateProgressinStatusBar
        AddHandler EntryPoint._SSCB.StartProgress, AddressOf StartProgressInStatusBar
        tspStatus.Visible = False
    End Sub

    Private Sub SetUpOtherIcons()

    End Sub

    Private Sub SetupMenuIcons()

    End Sub

    ''' <summary>
    ''' Loads the six toolbar images by resource name. A name with no matching icon fails here,
    ''' while the form is loading.
    ''' </summary>
    Private Sub SetupToolbar()
        tsbSaveandExit.Image = TELTANORGlobal.GetTELTANORIcon("icoRETURN24").ToBitmap
        tsbSaveandStay.Image = TELTANORGlobal.GetTELTANORIcon("icoDISJ24").ToBitmap
        tsbCancel.Image = TELTANORGlobal.GetTELTANORIcon("icoCANCEL24").ToBitmap
        tsbPrintScreen.Image = TELTANORGlobal.GetTELTANORIcon("icoPRINTSCREEN24").ToBitmap
        tsbNext.Image = TELTANORGlobal.GetTELTANORIcon("icoFORWARD24").ToBitmap
        tsbPrev.Image = TELTANORGlobal.GetTELTANORIcon("icoREWIND24").ToBitmap

    End Sub

    ''' <summary>
    ''' Moves to the previous or next grid row and wraps at both ends. With 5 rows (intMaxRow = 4),
    ''' Prev from row 0 goes to row 4 and Next from row 4 goes to row 0. Any StrDir other than
    ''' "Prev" moves forward.
    ''' </summary>
    Private Sub MoveCursor(ByRef StrDir As String)
        Dim booResponse As Boolean
        Dim intRowcnt As Integer
        Dim intMaxRow As Integer
        Dim intNewRow As Integer

        ' Answering No discards the unsaved edits and moves. Yes cancels the move so the user can
        ' stay and save.
        If booDirtyDetail Then
            If MsgBox("The data on this form has been changed." & vbNewLine & _
            "Do you want to return and save your changes?", MsgBoxStyle.YesNo) = _
            MsgBoxResult.No Then
                booResponse = True
            Else
                booResponse = False
            End If
        Else
            booResponse = True
        End If
        If booResponse Then
            booDirtyDetail = False
            ' Rows are counted from zero, so the last index is the total minus one.
            intRowcnt = EntryPoint._frmMain.ARS010qgrdSetUp.GetCurrentRow
            intMaxRow = EntryPoint._frmMain.ARS010qgrdSetUp.GetTotalRows - 1
            If StrDir = "Prev" Then
                If intRowcnt = 0 Then
                    intNewRow = intMaxRow
                Else
                    intNewRow = intRowcnt - 1
                End If
            Else
                If intRowcnt = intMaxRow Then
                    intNewRow = 0
                Else
                    intNewRow = intRowcnt + 1
                End If
            End If

            ' The grid selection is moved first, then the new row's record and type are read.
            ' LoadParms is called again in the current mode, so Next and Prev keep Change or
            ' Inspect.
            EntryPoint._frmMain.ARS010qgrdSetUp.GoToRow(intNewRow)
            Dim objDARExpected As TELTANORSystem.Databases.GLDSYS.D_AR_EXPECTED = _
                CType(EntryPoint._frmMain.ARS010qgrdSetUp.Rows(intNewRow).Tag,  _
                  TELTANORSystem.Databases.GLDSYS.D_AR_EXPECTED)

            Dim intArPtr As Integer = CType(EntryPoint._frmMain.ARS010qgrdSetUp.GetCellValue(Declarations.C_GARS10_ARR_INDEX, intNewRow), Integer)
            Dim strARType As String = CType(EntryPoint._frmMain.ARS010qgrdSetUp.GetCellValue(Declarations.C_GARS10_TYPE, intNewRow), String)
            LoadParms(pStatein, strARType, objDARExpected)
        End If

    End Sub

    ''' <summary>
    ''' Exposed to the rest of the assembly so other code can write to this form's status strip. If
    ''' setting the text fails, execution stops in an attached debugger.
    ''' </summary>
    Protected Friend Sub DisplayStatus(ByVal message As String)
        Try
            tslStatus.Text = message
        Catch ex As Exception
            System.Diagnostics.Debugger.Break()
        End Try

    End Sub

    ''' <summary>
    ''' Main entry point from the main form. It needs the record object even in Add mode, because
    ''' every field is filled from it before the Add branch overwrites the defaults. The user's
    ''' district must already be present in dctDistrict under the key district+year, or objDistrict
    ''' comes back as Nothing.
    ''' </summary>
    Friend Sub LoadParms(
        ByVal modein As Declarations.OptionType, _
        ByVal ARTypein As String, _
        ByVal objDARExpected As GLDSYS.D_AR_EXPECTED)

        Dim objDistrict As New GLDSYS.DISTRICT(Nothing)
        Dim strDistrictKey As String

        ' Stored before EnableRadios, which reads pStatein to choose between the Add and Change
        ' permission rules.
        pStatein = modein

        GetUsersecs()
        EnableRadios()

        Select Case modein
            Case Declarations.OptionType.Add
                tslOption.Text = "Add"
            Case Declarations.OptionType.Change
                tslOption.Text = "Change"
            Case Declarations.OptionType.Inspect
                tslOption.Text = "Inspect"
        End Select


        pARTypein = ARTypein
        ' The district record is looked up by user district followed by user year, for example
        ' "03" and "24" giving "0324".
        strDistrictKey = TELTANORClass.UserDiNo & TELTANORClass.UserYear
        objDistrict = CType(dctDistrict(strDistrictKey), GLDSYS.DISTRICT)
        ' ObjectLoc is 1-based, so one is taken off to index AcFieldLen. With an object length of
        ' 4 the format becomes "{0:0000}", and object 12 is shown as "0012".
        strObjFormat = New String("0"c, objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1))
        strObjFormat = "{0:" & strObjFormat & "}"

        ' Limits typed object numbers to the same width used by strObjFormat.
        qtxtRcvObject.MaxLength = objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1)
        Generic.SetUpAccountClass(qActAccount, objDistrict)
        qtxtDesc.Text = objDARExpected.Desc

        ' Shows the amount with grouping and two decimals, so 1234.5 appears as "1,234.50".
        qmnyAmount.Text = Format(objDARExpected.Amount, "#,##0.00")
        qActAccount.ClipText = objDARExpected.Acctclass
        qtxtPO.Text = objDARExpected.Po
        qtxtReference.Text = objDARExpected.Reference
        qtxtvendor.Text = objDARExpected.Vendor

        ' The picker is cleared in both modes. Only existing records get their stored date back;
        ' the Add branch later puts in the application date.
        If pStatein = Declarations.OptionType.Add Then
            qdtedate.ClearDate()
        Else
            qdtedate.ClearDate()
            qdtedate.Value = objDARExpected.DateStamp
        End If

        ' Kind "1" marks a revenue record. SaveData writes "1" or "0" back from this checkbox.
        If objDARExpected.Kind = "1" Then
            chkRevenue.Checked = True
        Else
            chkRevenue.Checked = False
        End If

        ' GlOb is stored zero-filled to eight digits. CInt removes the padding and strObjFormat
        ' re-pads it to the district width, so "00004100" with width 4 is shown as "4100".
        qtxtRcvObject.Text = String.Format(strObjFormat, CInt(objDARExpected.GlOb))

        Dim strAuditTime As String

        ' AuditTime is padded to eight digits and its first four digits are shown as two pairs.
        ' For example, 9301500 becomes "09301500", then "09:30".
        strAuditTime = String.Format("{0:00000000}", objDARExpected.AuditTime)
        strAuditTime = strAuditTime.Substring(0, 2) & ":" & strAuditTime.Substring(2, 2)
        lblAuditData.Text = "Audit Date: " & CStr(objDARExpected.AuditDate) & "   Audit Time: " & strAuditTime & "   Audit ID: " & objDARExpected.AuditId

        qtxtRecNum.Text = objDARExpected.No

        ' The type radios cannot be changed in Change or Inspect mode. The record keeps the type
        ' it was loaded with, and only Add lets the user pick one.
        Select Case pStatein
            Case Declarations.OptionType.Change
                If pARTypein = "XR" Then
                    rdoTypeXR.Checked = True
                    rdoTypeAccrual.Checked = False
                    chkRevenue.Enabled = True
                Else
                    rdoTypeAccrual.Checked = True
                    rdoTypeXR.Checked = False
                    chkRevenue.Enabled = False
                End If

                rdoTypeXR.Enabled = False
                rdoTypeAccrual.Enabled = False

                qtxtRecNum.Editable = False
                qtxtRecNum.Enabled = False
                tsbNext.Enabled = True
                tsbPrev.Enabled = True
                mnuNext.Enabled = True
                mnuPrev.Enabled = True
                tsbSaveandExit.Enabled = True
                mnuSaveandExit.Enabled = True
                tsbSaveandStay.Enabled = True
                mnuSaveandStay.Enabled = True
                qActAccount.ClipText = objDARExpected.Acctclass

                'routine to determine if receivable has activity
                'and disable some fields if so
                Dim strCommand As String
                ' The activity query key is district, year and record number joined as strings.
                strCommand = TELTANORClass.UserDiNo & TELTANORClass.UserYear & qtxtRecNum.Text
                modValidations.StatusBarSetMSG(tslStatus, "")
                ' Both flags are cleared before the query, so a result left over from an earlier
                ' exchange is not read as this record's answer.
                booServerResponse = False
                booValidRecord = False
                ' XR records are checked in the current year. Accrual records are checked under
                ' the following year: with UserYear "24", NxtYr becomes 24 and the key carries 25.
                ' If the year cannot be parsed, NxtYr stays 0 and the key carries 1.
                If pARTypein = "XR" Then
                    EntryPoint._MySocketProxy.SendCommand(
                        New TELTANORDataStructures.ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "53", "06", "00", "N", strCommand))
                Else
                    Dim NxtYr As Integer
                    Integer.TryParse(TELTANORClass.UserYear, NxtYr)
                    strCommand = TELTANORClass.UserDiNo & CoreRoutines.GetFixedLengthString(NxtYr + 1, 2, "0"c, False) & qtxtRecNum.Text
                    EntryPoint._MySocketProxy.SendCommand(
                        New TELTANORDataStructures.ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "53", "07", "00", "N", strCommand))
                End If
                ' With activity, everything except the description is locked. Without activity,
                ' all fields are opened. If no reply arrives, neither block runs and the controls
                ' keep their earlier state.
                If ServerResponse(booServerResponse) Then
                    If booValidRecord Then
                        modValidations.StatusBarSetMSG(tslStatus, "Receivable has activity.  Can only change desc. ")
                        qActAccount.Enabled = False
                        qdtedate.Enabled = False
                        qmnyAmount.Enabled = False
                        qtxtDesc.Enabled = True
                        qtxtPO.Enabled = False
                        qtxtRcvObject.Enabled = False
                        qtxtReference.Enabled = False
                        qtxtvendor.Enabled = False
                        qActAccount.Editable = False
                        qdtedate.Editable = False
                        qmnyAmount.Editable = False
                        qtxtDesc.Editable = True
                        qtxtPO.Editable = False
                        qtxtRcvObject.Editable = False
                        qtxtReference.Editable = False
                        qtxtvendor.Editable = False
                        If pARTypein = "XR" Then chkRevenue.Enabled = False
                    Else
                        qActAccount.Enabled = True
                        qdtedate.Enabled = True
                        qmnyAmount.Enabled = True
                        qtxtDesc.Enabled = True
                        qtxtPO.Enabled = True
                        qtxtRcvObject.Enabled = True
                        qtxtReference.Enabled = True
                        qtxtvendor.Enabled = True
                        qActAccount.Editable = True
                        qdtedate.Editable = True
                        qmnyAmount.Editable = True
                        qtxtDesc.Editable = True
                        qtxtPO.Editable = True
                        qtxtRcvObject.Editable = True
                        qtxtReference.Editable = True
                        qtxtvendor.Editable = True
                    End If
                End If

            ' In Add mode the type radio is pre-checked only when the user may add that type, and
            ' the receiving object is set to a default.
            Case Declarations.OptionType.Add
                Dim strGetPoType As String
                Dim strGetOdoType As String
                If pARTypein = "XR" Then
                    rdoTypeXR.Checked = _canAddARS011
                    rdoTypeAccrual.Checked = False
                    chkRevenue.Enabled = True
                    strGetPoType = "ARS011"
                    strGetOdoType = "AS"
                    ' For XR, the user's own ar_post object is used when it is not blank.
                    ' Otherwise the site option ArPost is used. Accrual always uses ArSetup.
                    If UserSecurity.ARS011.ar_post.Trim = "" Then
                        qtxtRcvObject.Text = String.Format(strObjFormat, CInt(objCSSFOption.ArPost))
                    Else
                        qtxtRcvObject.Text = String.Format(strObjFormat, CInt(UserSecurity.ARS011.ar_post.Trim))
                    End If
                Else
                    rdoTypeAccrual.Checked = _canAddARS010
                    rdoTypeXR.Checked = False
                    chkRevenue.Enabled = False
                    strGetPoType = "ARS010"
                    strGetOdoType = "AR"
                    qtxtRcvObject.Text = String.Format(strObjFormat, CInt(objCSSFOption.ArSetup))
                End If

                rdoTypeAccrual.Enabled = _canAddARS010
                rdoTypeXR.Enabled = _canAddARS011
                ' ValidateOdometer only contacts the server while booValidate is True, so the flag
                ' is raised just for this call and lowered afterwards.
                booValidate = True
                ' If auto numbering works for this type, the number field shows "*NEW*" and is
                ' locked, and SaveData draws the real number when saving. Otherwise the user must
                ' type a number.
                If ValidateOdometer(strGetPoType, strGetOdoType) Then
                    qtxtRecNum.Text = "*NEW*"
                    qtxtRecNum.Editable = False
                    qtxtRecNum.Enabled = False
                Else
                    qtxtRecNum.Editable = True
                    qtxtRecNum.Enabled = True
                End If
                booValidate = False

                ' A record that has not been added yet has no grid row to move from, so Next and
                ' Prev are off.
                tsbNext.Enabled = False
                mnuNext.Enabled = False
                mnuPrev.Enabled = False
                tsbPrev.Enabled = False
                tsbSaveandExit.Enabled = True
                mnuSaveandExit.Enabled = True
                tsbSaveandStay.Enabled = True
                mnuSaveandStay.Enabled = True
                qActAccount.Enabled = True
                qdtedate.Enabled = True
                qmnyAmount.Enabled = True
                qtxtDesc.Enabled = True
                qtxtPO.Enabled = True
                qtxtRcvObject.Enabled = True
                qtxtReference.Enabled = True
                qtxtvendor.Enabled = True
                qActAccount.Editable = True
                qdtedate.Editable = True
                qmnyAmount.Editable = True
                qtxtDesc.Editable = True
                qtxtPO.Editable = True
                qtxtRcvObject.Editable = True
                qtxtReference.Editable = True
                qtxtvendor.Editable = True

                ' New records start on the application date and on the district's preset account.
                qdtedate.Value = AppDateCurFY.App_date
                qActAccount.ClipText = objDistrict.AcctPreset

            ' Inspect is read-only. Next and Prev stay available, but both save commands and every
            ' input are off.
            Case Declarations.OptionType.Inspect
                If pARTypein = "XR" Then
                    rdoTypeXR.Checked = True
                    rdoTypeAccrual.Checked = False
                    chkRevenue.Enabled = False
                Else
                    rdoTypeAccrual.Checked = True
                    rdoTypeXR.Checked = False
                    chkRevenue.Enabled = False
                End If
                rdoTypeXR.Enabled = False
                rdoTypeAccrual.Enabled = False
                qtxtRecNum.Editable = False
                qtxtRecNum.Enabled = False

                tsbNext.Enabled = True
                tsbPrev.Enabled = True
                mnuNext.Enabled = True
                mnuPrev.Enabled = True
                tsbSaveandExit.Enabled = False
                mnuSaveandExit.Enabled = False
                tsbSaveandStay.Enabled = False
                mnuSaveandStay.Enabled = False
                qActAccount.Enabled = False
                qdtedate.Enabled = False
                qmnyAmount.Enabled = False
                qtxtDesc.Enabled = False
                qtxtPO.Enabled = False
                qtxtRcvObject.Enabled = False
                qtxtReference.Enabled = False
                qtxtvendor.Enabled = False
                qActAccount.Editable = False
                qdtedate.Editable = False
                qmnyAmount.Editable = False
                qtxtDesc.Editable = False
                qtxtPO.Editable = False
                qtxtRcvObject.Editable = False
                qtxtReference.Editable = False
                qtxtvendor.Editable = False
                qActAccount.ClipText = objDARExpected.Acctclass
        End Select

        ' After the mode-specific defaults are in place, the label beside the receiving object
        ' shows that object's name, or is blank if CheckObject rejects it.
        Dim strObjectMsg As String = ""
        If CheckObject(qtxtRcvObject.Text, Declarations.objDistrict, strObjectMsg) Then
            lblRcvObject.Text = objCAFieldDef.Name
        Else
            lblRcvObject.Text = ""
        End If


    End Sub

    ''' <summary>
    ''' Prints the form as it is shown and reports this on the status bar.
    ''' </summary>
    Private Sub cmdPrintScreen()
        TELTANORFormPrinter.PrintForm(Me, True, True)
        modValidations.StatusBarSetMSG(tslStatus, "Screen print has been routed to local printer")
    End Sub

    ''' <summary>
    ''' Every toolbar button and menu command goes through here. The static flag drops a second
    ''' command that arrives while one is still running, such as a click handled during a message
    ''' box or DoEvents.
    ''' </summary>
    Private Sub cmdCentral(ByVal strCommand As String)
        Static blnIsCommandRunning As Boolean
        'checked to prevent reentrant
        If Not blnIsCommandRunning Then
            blnIsCommandRunning = True
            Try
                ' The toolbar passes its item's Text, so toolbar items must be labelled exactly as
                ' these case strings. Any other text does nothing.
                Select Case strCommand
                    Case "SaveandExit"
                        cmdSaveandExit()
                    Case "SaveandStay"
                        cmdSaveandStay()
                    Case "Cancel"
                        cmdCancel()
                    Case "PrintScreen"
                        cmdPrintScreen()
                    Case "Prev"
                        MoveCursor("Prev")
                    Case "Next"
                        MoveCursor("Next")
                End Select
            Finally
                ' Cleared even when the command throws, so later commands are not dropped.
                blnIsCommandRunning = False
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Saves and keeps the form open. SaveData runs only if every validation passed.
    ''' </summary>
    Private Sub cmdSaveandStay()
        booError = False
        ValidateAllfields()
        If Not booError Then
            SaveData()
        End If
    End Sub

    ''' <summary>
    ''' Validates, saves and closes. The form closes only when both validation and saving left
    ''' booError False.
    ''' </summary>
    Private Sub cmdSaveandExit()
        booError = False
        ValidateAllfields()
        If Not booError Then
            ' SaveData sets booError when the record was not stored, and the form then stays open.
            SaveData()
            If Not booError Then cmdCancel()
        End If
    End Sub

    Private Sub cmdCancel()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure. Each block runs only while
    ''' booError is still False, so the user sees one message and focus lands on the first bad
    ''' field. The CheckMandatory and CheckNumeric results are assigned straight to booError, so a
    ''' True result means the check failed.
    ''' </summary>
    Private Sub ValidateAllfields()
        Dim decUpperLimit As Decimal
        Dim decLowerLimit As Decimal

        booError = False

        booError = modValidations.CheckMandatory(tslStatus, qtxtRecNum.Text, "")
        If Not booError Then
            ' "*NEW*" is a placeholder for a number SaveData will draw, so it skips the numeric
            ' and duplicate checks.
            If qtxtRecNum.Text.Trim <> "*NEW*" Then
                booError = modValidations.CheckNumeric(tslStatus, _
                qtxtRecNum.Text, decUpperLimit, decLowerLimit, _
                True, "Field")

                If Not booError Then
                    ' Record numbers are normalised to six digits, so "42" becomes "000042" before
                    ' the duplicate check builds its key.
                    qtxtRecNum.Text = String.Format("{0:000000}", CInt(qtxtRecNum.Text))
                    ' The duplicate check applies only when adding. A changed record already owns
                    ' its number.
                    If pStatein = Declarations.OptionType.Add Then
                        If ValidateRefNo(qtxtRecNum.Text) Then
                            modValidations.StatusBarSetMSG(tslStatus, "This record already exists")
                            booError = True
                            qtxtRecNum.Focus()
                        End If
                    End If
                Else
                    qtxtRecNum.Focus()
                End If
            End If
        Else
            qtxtRecNum.Focus()
        End If

        ' Both types require the date to fall within the current fiscal year's begin and end
        ' dates.
        If Not booError Then
            If rdoTypeXR.Checked Then
                If qdtedate.DateOnScreen < AppDateCurFY.fy_date_beg Or qdtedate.DateOnScreen > AppDateCurFY.fy_date_end Then
                    booError = True
                    modValidations.StatusBarSetMSG(tslStatus, "Date needs to be within the fiscal year")
                End If
            Else
                If qdtedate.DateOnScreen < AppDateCurFY.fy_date_beg Or qdtedate.DateOnScreen > AppDateCurFY.fy_date_end Then
                    booError = True
                    modValidations.StatusBarSetMSG(tslStatus, "Date needs to be within the fiscal year")
                End If
            End If
        End If

        If Not booError Then
            booError = modValidations.CheckMandatory(tslStatus, CStr(qdtedate.DateOnScreen), "")
            If booError Then qdtedate.Focus()
        End If

        If Not booError Then
            ' In pseudo mode, a valid account is switched to normal mode and shown from
            ' strRetAcct, which the validation call leaves behind.
            If Not modValidations.ValidateAccount(tslStatus, TELTANORClass.UserDiNo, TELTANORClass.UserYear, _
               qActAccount.ClipText, qActAccount.PseudoMode, True, 0, "") Then
                booError = True
                qActAccount.Focus()
            Else
                If qActAccount.PseudoMode Then
                    qActAccount.ToggleAccountMode()
                    qActAccount.FormattedText = strRetAcct
                End If
            End If
        End If

        ' Cuts the object segment out of the account. AcFieldStart is 1-based, so with start 7 and
        ' length 4 this is Substring(6, 4).
        If Not booError Then
            Dim frompostion As Integer
            Dim lenofobject As Integer
            Dim strAcctObject As String
            Dim strObjectMsg As String
            strObjectMsg = ""
            frompostion = objDistrict.AcFieldStart(objDistrict.ObjectLoc - 1) - 1
            lenofobject = objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1)
            strAcctObject = qActAccount.ClipText.Substring(frompostion, lenofobject)
            If Not CheckObject(strAcctObject, objDistrict, strObjectMsg) Then
                booError = True
                modValidations.StatusBarSetMSG(tslStatus, "Invalid Object: " & strObjectMsg)
                qActAccount.Focus()
            Else
                ' After CheckObject succeeds, objCAFieldDef describes the object just checked.
                ' Cash and control GL types are refused, and so are the five fixed control
                ' objects.
                If objCAFieldDef.GlType = "CT" Or objCAFieldDef.GlType = "CA" Then
                    booError = True
                    modValidations.StatusBarSetMSG(tslStatus, "Cannot be a Cash or Control Object")
                    qActAccount.Focus()
                Else
                    If strAcctObject = COREVCTL Or _
                    strAcctObject = COEXPCTL Or _
                    strAcctObject = COINCCTL Or _
                    strAcctObject = COAPPCTL Or _
                    strAcctObject = COCASH Then
                        booError = True
                        modValidations.StatusBarSetMSG(tslStatus, " Object may not be Cash, G/L Approp., G/L Est.Inc., G/L Inc.Ctrl., G/L Exp.Ctrl.!")
                        qActAccount.Focus()
                    End If
                End If
            End If
        End If

        ' Amounts must lie between -999,999,999.99 and 999,999,999.99. They are then reformatted,
        ' so 1234.5 becomes "1,234.50".
        If Not booError Then
            booError = modValidations.CheckNumeric(tslStatus, qmnyAmount.Text, _
            CDec(-999999999.99), CDec(999999999.99), False, "Field")
            If booError Then
                qmnyAmount.Focus()
            Else
                qmnyAmount.Text = String.Format("{0:##,###,##0.00}", CDec(qmnyAmount.Text))
            End If
        End If

        ' The receiving object is required and is re-padded with strObjFormat before the object
        ' checks compare it with the control constants.
        If Not booError Then
            booError = modValidations.CheckMandatory(tslStatus, qtxtRcvObject.Text, "")
            If booError Then
                qtxtRcvObject.Focus()
            Else
                qtxtRcvObject.Text = String.Format(strObjFormat, CInt(qtxtRcvObject.Text))
            End If
        End If

        ' The receiving object gets the same checks as the account's object segment. When it
        ' passes, its name is refreshed on the label.
        If Not booError Then
            Dim strObjectMsg As String = ""
            If Not CheckObject(qtxtRcvObject.Text, objDistrict, strObjectMsg) Then
                booError = True
                modValidations.StatusBarSetMSG(tslStatus, "Invalid Object: " & strObjectMsg)
                lblRcvObject.Text = ""
                qtxtRcvObject.Focus()
            ElseIf objCAFieldDef.GlType = "CT" Or objCAFieldDef.GlType = "CA" Then
                booError = True
                modValidations.StatusBarSetMSG(tslStatus, "Cannot be a Cash or Control Object")
                qtxtRcvObject.Focus()
            Else
                If qtxtRcvObject.Text = COREVCTL Or _
                qtxtRcvObject.Text = COEXPCTL Or _
                qtxtRcvObject.Text = COINCCTL Or _
                qtxtRcvObject.Text = COAPPCTL Or _
                qtxtRcvObject.Text = COCASH Then
                    booError = True
                    modValidations.StatusBarSetMSG(tslStatus, " Object may not be Cash, G/L Approp., G/L Est.Inc., G/L Inc.Ctrl., G/L Exp.Ctrl.!")
                    qtxtRcvObject.Focus()
                Else
                    lblRcvObject.Text = objCAFieldDef.Name
                End If
            End If
        End If

        ' Reference is optional, but when given it must be numeric.
        If Not booError Then
            If qtxtReference.Text.Trim <> "" Then
                booError = modValidations.CheckNumeric(tslStatus, qtxtReference.Text, _
                0, 0, True, "Field")
                If booError Then
                    qtxtReference.Focus()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Returns True when a record with this number already exists for the user's district and year.
    ''' The key joins two-digit district, two-digit year and six-digit number, so district 3, year
    ''' 24 and number 42 give "0324000042". The radio that is checked chooses the XR or the accrual
    ''' query.
    ''' </summary>
    Private Function ValidateRefNo(ByVal strNumber As String) As Boolean
        Dim booFound As Boolean

        booFound = False

        Dim strKey As String

        booServerResponse = False

        strKey = String.Format("{0:00}", CInt(objDistrict.No)) & String.Format("{0:00}", CInt(TELTANORClass.UserYear)) & _
            String.Format("{0:000000}", CInt(strNumber))
        If rdoTypeXR.Checked Then
            EntryPoint._MySocketProxy.SendCommand( _
                    New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures. _
                    ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, _
                        "53", "08", "00", "N", strKey))
        Else
            EntryPoint._MySocketProxy.SendCommand( _
              New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures. _
              ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, _
                  "53", "09", "00", "N", strKey))
        End If

        ' A timeout is reported on the status bar, and the number is then treated as not found.
        If ServerResponse(booServerResponse) Then
            If booValidRecord Then
                booFound = True
            Else
                booFound = False
            End If

        Else
            modValidations.StatusBarSetMSG(tslStatus, _
              "Timeout occurred validating Key Field")
        End If

        Return booFound

    End Function

    ''' <summary>
    ''' Builds a record from the screen, sends it, then completes the follow-up for the mode. Sets
    ''' booError when nothing was stored so cmdSaveandExit keeps the form open.
    ''' </summary>
    Private Sub SaveData()
        Dim objDARExpected As New TELTANORSystem.Databases.GLDSYS.D_AR_EXPECTED(Nothing)
        ' "*NEW*" means a number must be drawn from the type's odometer. "-1" from CreateOdometer
        ' marks failure.
        If qtxtRecNum.Text.Trim = "*NEW*" Then
            Dim SndRcvOdometer As String
            Dim strPoType As String
            Dim strOdoType As String
            If pARTypein = "XR" Then
                strPoType = "ARS011"
                strOdoType = "AS"
            Else
                strPoType = "ARS010"
                strOdoType = "AR"
            End If
            SndRcvOdometer = CreateOdometer(strPoType, strOdoType)
            If SndRcvOdometer = "-1" Then
                modValidations.StatusBarSetMSG(tslStatus, "Error occurred attemping to create Odometer")
                booError = True
                Exit Sub
            Else
                ' If the drawn number is already taken, new numbers are drawn until ValidateRefNo
                ' reports one as unused. The number that ends the loop is stored on the record and
                ' shown on the screen.
                If ValidateRefNo(SndRcvOdometer) Then
                    While ValidateRefNo(SndRcvOdometer)
                        SndRcvOdometer = CreateOdometer(strPoType, strOdoType)
                    End While
                    If SndRcvOdometer <> "-1" Then
                        objDARExpected.No = String.Format("{0:000000}", CInt(SndRcvOdometer))
                        qtxtRecNum.Text = String.Format("{0:000000}", CInt(SndRcvOdometer))
                    Else
                        modValidations.StatusBarSetMSG(tslStatus, "Error occurred attemping to create Odometer")
                        booError = True
                        Exit Sub
                    End If
                Else
                    objDARExpected.No = String.Format("{0:000000}", CInt(SndRcvOdometer))
                    qtxtRecNum.Text = String.Format("{0:000000}", CInt(SndRcvOdometer))
                End If
            End If
        Else
            ' A typed or existing number is stored as six digits.
            objDARExpected.No = String.Format("{0:000000}", CInt(qtxtRecNum.Text))
        End If

        objDARExpected.DiNo = TELTANORClass.UserDiNo
        objDARExpected.YrNo = TELTANORClass.UserYear
        objDARExpected.RefDist = TELTANORClass.UserDiNo
        objDARExpected.RefYear = TELTANORClass.UserYear
        ' The revenue checkbox sets Kind to "1" or "0", matching what LoadParms reads back.
        If chkRevenue.Checked Then
            objDARExpected.Kind = "1"
        Else
            objDARExpected.Kind = "0"
        End If
        objDARExpected.Desc = qtxtDesc.Text
        objDARExpected.Amount = CDec(qmnyAmount.Text)
        objDARExpected.Acctclass = qActAccount.ClipText
        objDARExpected.Po = qtxtPO.Text
        objDARExpected.Reference = qtxtReference.Text
        objDARExpected.Vendor = qtxtvendor.Text
        objDARExpected.DateStamp = qdtedate.DateOnScreen
        ' The receiving object is stored zero-filled to eight digits whatever the district's
        ' object width, so "4100" is saved as "00004100".
        objDARExpected.GlOb = String.Format("{0:00000000}", CInt(qtxtRcvObject.Text))
        objDARExpected.AuditId = ""
        objDARExpected.Filler = ""
        ' The mapped account is requested with district, year and account joined as one key.
        If booDoMapping Then
            objDARExpected.MapAcctclass = GetMappedAccount(TELTANORClass.UserDiNo & TELTANORClass.UserYear & qActAccount.ClipText)
            objDARExpected.MapFlag = "Y"
        End If

        booServerResponse = False
        ' The record is sent with the XR or the accrual command, chosen by the radio, and
        ' serialised for the server's data type.
        If rdoTypeXR.Checked Then
            EntryPoint._MySocketProxy.SendCommand( _
                New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures. _
                ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, _
                    "53", "04", "00", "N", objDARExpected.AsString(EntryPoint._MySocketProxy.ServerDataType)))

        Else
            EntryPoint._MySocketProxy.SendCommand( _
             New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures. _
             ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, _
                 "53", "05", "00", "N", objDARExpected.AsString(EntryPoint._MySocketProxy.ServerDataType)))
        End If

        ' With a reply, the server's message goes to both this form and the main form. Failure
        ' ends with booError set, and a timeout does the same with its own message.
        If ServerResponse(booServerResponse) Then
            If booValidRecord Then
                modValidations.StatusBarSetMSG(tslStatus, strRetMsg)
                modValidations.StatusBarSetMSG(EntryPoint._frmMain.tslStatus, strRetMsg)

                ' The main form receives a changed record only once the server has stored it.
                If pStatein = Declarations.OptionType.Change Then
                    EntryPoint._frmMain.ReturnARSetupData(objDARExpected)
                End If

                ' Only new records are posted and added to the grid. The form is then reset so
                ' another record can be entered.
                If pStatein = Declarations.OptionType.Add Then
                    ' And binds tighter than Or, so this reads as (XR and revenue) or accrual:
                    ' every accrual record is posted, but an XR record only when it is marked
                    ' revenue.
                    If rdoTypeXR.Checked And chkRevenue.Checked Or rdoTypeAccrual.Checked Then
                        PostBalance(pARTypein, objDARExpected)
                    End If
                    ResetDataAfterAdd()
                    Try
                        ' Filler is set after the record was sent, so the type tag reaches only
                        ' the copy given to the main form's grid. A failure there is ignored
                        ' because the record is already stored.
                        If rdoTypeXR.Checked Then
                            objDARExpected.Filler = "XR"
                        Else
                            objDARExpected.Filler = "AR"
                        End If
                        EntryPoint._frmMain.AddToARS010SetupGrid(objDARExpected)
                    Catch ex As Exception

                    End Try

                End If
            Else
                modValidations.StatusBarSetMSG(tslStatus, strRetMsg)
                modValidations.StatusBarSetMSG(EntryPoint._frmMain.tslStatus, strRetMsg)
                booError = True
                Exit Sub
            End If
        Else
            modValidations.StatusBarSetMSG(tslStatus, _
              "Timeout occurred Updating Record")
            booError = True
        End If

    End Sub

    ''' <summary>
    ''' Posts the record's amount, with its sign reversed, to the account as a GL transaction. It
    ''' sends three commands in order: a header keyed by district and year, one data record, then an
    ''' end marker. A single reply is awaited after all three.
    ''' </summary>
    Private Sub PostBalance(strType As String, _
        ByVal objDARExpected As GLDSYS.D_AR_EXPECTED)
        Dim strKey As String
        Dim objBalancePost As GLDSYS.BALANCE_POST
        objBalancePost = New GLDSYS.BALANCE_POST(Nothing)

        strKey = TELTANORClass.UserDiNo & TELTANORClass.UserYear

        objBalancePost.Acctclass = objDARExpected.Acctclass
        objBalancePost.DiNo = objDARExpected.DiNo
        ' The stored amount is negated, so 150.00 is posted as -150.00.
        objBalancePost.ExpAmount = objDARExpected.Amount * -1
        ' The reference joins type and number, for example "AR" and "000042" giving "AR000042".
        objBalancePost.RefNo = strType & objDARExpected.No
        objBalancePost.RefType = strType
        objBalancePost.TransType = "GL"

        booServerResponse = False
        EntryPoint._MySocketProxy.SendCommand( _
            New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures. _
        ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "29", "01", "01", "N", strKey))

        Dim SendCommandInfo As  _
            New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures. _
        ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "29", "01", "02", "N", _
            objBalancePost.AsString(EntryPoint._MySocketProxy.ServerDataType))
        ' The data command declares one record whose size is the length of the serialised balance
        ' record.
        SendCommandInfo.NumberOfRecords = "1"
        SendCommandInfo.RecordSize = CStr(objBalancePost.AsString(EntryPoint._MySocketProxy.ServerDataType).Length)
        EntryPoint._MySocketProxy.SendCommand(SendCommandInfo)

        EntryPoint._MySocketProxy.SendCommand( _
        New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures. _
        ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "29", "01", "03", "N", "End of Data"))

        ' A rejected post is reported but does not set booError, so the record saved before it
        ' stays saved and the add still completes.
        If ServerResponse(booServerResponse) Then
            If Not booValidRecord Then
                modValidations.StatusBarSetMSG(tslStatus, strRetMsg)
                modValidations.StatusBarSetMSG(EntryPoint._frmMain.tslStatus, strRetMsg)
                Exit Sub
            End If
        Else
            modValidations.StatusBarSetMSG(tslStatus, _
              "Timeout occurred Posting Balance Record")
        End If


    End Sub

    ''' <summary>
    ''' Returns the mapped account from the server's reply message, or an empty string when the
    ''' server rejects the key or does not answer.
    ''' </summary>
    Private Function GetMappedAccount(ByVal strAccountin As String) As String
        Dim strMappedAccount As String
        strMappedAccount = ""
        booServerResponse = False
        EntryPoint._MySocketProxy.SendCommand( _
        New TELTANORDataStructures. _
        ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "54", "02", "01", "N", strAccountin))

        If ServerResponse(booServerResponse) Then
            If Not booValidRecord Then
                modValidations.StatusBarSetMSG(tslStatus, strRetMsg)
                modValidations.StatusBarSetMSG(EntryPoint._frmMain.tslStatus, strRetMsg)
            Else
                strMappedAccount = strRetMsg
            End If
        Else
            modValidations.StatusBarSetMSG(tslStatus, _
                       "Timeout occurred mapping account")
        End If

        Return strMappedAccount

    End Function

    ''' <summary>
    ''' Returns True only when the server accepts the district and year. A rejection or a timeout is
    ''' reported on the status bar.
    ''' </summary>
    Private Function SetUpAccountMapping(ByVal strDist As String, ByVal strYear As String) As Boolean


        SetUpAccountMapping = False

        booServerResponse = False

        EntryPoint._MySocketProxy.SendCommand( _
            New TELTANORDataStructures. _
            ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "54", "01", "01", "N", strDist & strYear))


        If ServerResponse(booServerResponse) Then
            If booValidRecord Then
                SetUpAccountMapping = True
            Else
                modValidations.StatusBarSetMSG(tslStatus, strRetMsg)
                modValidations.StatusBarSetMSG(EntryPoint._frmMain.tslStatus, strRetMsg)
            End If
        Else
            modValidations.StatusBarSetMSG(tslStatus, _
                      "Timeout occurred setting up account mapping")
        End If

    End Function

    Private Sub tmrStatus_Tick(sender As Object, e As EventArgs) Handles tmrStatus.Tick


    End Sub

    ''' <summary>
    ''' The clicked item's Text becomes the command name, so item labels must match the cases in
    ''' cmdCentral.
    ''' </summary>
    Private Sub tsMain_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsMain.ItemClicked
        cmdCentral(e.ClickedItem.Text)
    End Sub

    ''' <summary>
    ''' Re-pads a numeric object with strObjFormat when the field is left. Non-numeric text is left
    ''' for validation to reject.
    ''' </summary>
    Private Sub qtxtRcvObject_LostFocus(sender As Object, e As EventArgs) Handles qtxtRcvObject.LostFocus
        If IsNumeric(qtxtRcvObject.Text) Then
            qtxtRcvObject.Text = String.Format(strObjFormat, CInt(qtxtRcvObject.Text))
        End If
    End Sub

    Private Sub mnuSaveandClose_Click(sender As Object, e As EventArgs) Handles mnuSaveandExit.Click
        cmdCentral("SaveandExit")
    End Sub

    ''' <summary>
    ''' When the account control leaves pseudo mode, it takes the district's account title again.
    ''' </summary>
    Private Sub qActAccount_PseudoModeChanged(sender As Object, pseudo As Boolean) Handles qActAccount.PseudoModeChanged
        Try
            If pseudo = False Then
                qActAccount.AcctTitle = objDistrict.AcctTitle
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Opens the external account lookup with the user's session, district, year and site. The
    ''' chosen account is returned later through the polling worker, not through this call.
    ''' </summary>
    Private Sub qActAccount_RequestLookUp(sender As Object, e As EventArgs) _
    Handles qActAccount.RequestLookUp

        GLLookupWrapper.DontReturnAcct = False
        GLLookupWrapper.SessionID = TELTANORClass.SessionID
        GLLookupWrapper.UserDI = String.Format("{0:00}", CInt(objDistrict.No))
        GLLookupWrapper.UserYR = String.Format("{0:00}", CInt(TELTANORClass.UserYear))
        GLLookupWrapper.UserSite = TELTANORClass.UserSite
        GLLookupWrapper.DATAName = "AccountEntryList" & String.Format("{0:00}", CInt(objDistrict.No)) & _
            String.Format("{0:00}", CInt(TELTANORClass.UserYear))
        ' A non-zero result means another lookup is open, so this request stops without starting
        ' the worker.
        If GLLookupWrapper.InitLookup <> 0 Then
            MsgBox("QSSGLAccountLookup is currently in use - Please close current QSSGLAccountLookup screen", MsgBoxStyle.OkOnly)
            'will pass and return 0-Success, 1-Lookup is already active
            Exit Sub
        End If

        GLLookupWrapper.ShowLookUp(qActAccount.Text)

        ' Only one worker polls at a time. The indicator label is shown while it runs and can be
        ' clicked to cancel.
        If Not BackgroundWorkerAR.IsBusy Then
            tslAccountLookupActive.Visible = True
            BackgroundWorkerAR.RunWorkerAsync()
        End If

    End Sub

    ''' <summary>
    ''' Returns True when the program option enables auto numbering and the server finds the
    ''' odometer for this type. When booValidate is False, no Return runs and the function yields
    ''' False, the Boolean default.
    ''' </summary>
    Private Function ValidateOdometer(ByVal strPoType As String, ByVal strOdoType As String) As Boolean

        If booValidate Then
            Dim strOdoKey As String

            Dim strProgramOption As String = GetProgramOption(TELTANORClass.UserDiNo, strPoType)
            If strProgramOption <> "-1" Then
                ' The option string's second character, at index 1, must be "Y" for auto
                ' numbering. "-1" means the option could not be read.
                If strProgramOption.Substring(1, 1) = "Y" Then
                    booServerResponse = False
                    strOdoKey = String.Format("{0:00}", TELTANORClass.UserDiNo) & String.Format("{0:00}", TELTANORClass.UserYear) & _
                    strOdoType
                    EntryPoint._MySocketProxy.SendCommand( _
                        New TELTANORDataStructures. _
                        ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "11", "05", "00", "N", strOdoKey))
                    modValidations.StatusBarSetMSG(tslStatus, "Retrieving Odometer Data, Please Wait...")
                    If ServerResponse(booServerResponse) Then
                        modValidations.StatusBarClearMsg(tslStatus)
                        If booValidRecord Then
                            Return True
                        Else
                            modValidations.StatusBarSetMSG(tslStatus, "Odometer not found. Auto numbering is disabled.")
                            Return False
                        End If
                    Else
                        Return False
                    End If
                Else
                    Return False
                End If
            Else
                modValidations.StatusBarSetMSG(tslStatus, "Missing Program Option for AR. Auto numbering is disabled.")
                Return False
            End If

        End If

    End Function

    ''' <summary>
    ''' Asks the server for the next odometer number and returns it as text. Every failure path
    ''' returns "-1", which SaveData checks for.
    ''' </summary>
    Private Function CreateOdometer(ByVal strPoType As String, ByVal strOdoType As String) As String
        Dim strOdoKey As String

        Dim strProgramOption As String = GetProgramOption(TELTANORClass.UserDiNo, strPoType)
        If strProgramOption <> "-1" Then
            If strProgramOption.Substring(1, 1) = "Y" Then
                booServerResponse = False
                strOdoKey = String.Format("{0:00}", TELTANORClass.UserDiNo) & String.Format("{0:00}", TELTANORClass.UserYear) & _
                strOdoType
                EntryPoint._MySocketProxy.SendCommand( _
                    New TELTANORDataStructures. _
                    ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "11", "04", "00", "N", strOdoKey))
                modValidations.StatusBarSetMSG(tslStatus, "Retrieving Odometer Data, Please Wait...")
                If ServerResponse(booServerResponse) Then
                    modValidations.StatusBarClearMsg(tslStatus)
                    If booValidRecord Then
                        ' objOdometer is filled from the server reply before ServerResponse
                        ' returns True.
                        Return objOdometer.NextNo
                    Else
                        Return "-1"
                    End If
                Else
                    Return "-1"
                End If
            Else
                Return "-1"
            End If
        Else
            modValidations.StatusBarSetMSG(tslStatus, "Missing Program Option for AR. Auto numbering is disabled.")
            Return "-1"
        End If

    End Function

    ''' <summary>
    ''' In pseudo mode the typed code is resolved to a real account, the control is switched to
    ''' normal mode and the title is set from the control's district.
    ''' </summary>
    Private Sub qActAccount_Validating(sender As Object, e As  _
             CancelEventArgs) Handles qActAccount.Validating

        Dim strResult As String

        modValidations.StatusBarClearMsg(tslStatus)
        If qActAccount.PseudoMode Then
            strResult = modValidations.GetAccountByPseudo(qActAccount.Text, TELTANORClass.UserDiNo)
            If strResult = "-1" Then
                modValidations.StatusBarSetMSG(tslStatus, _
                  "Error occured retrieving Account by Pseudo Code")
                qActAccount.Focus()
            Else
                qActAccount.ToggleAccountMode()
                qActAccount.AcctTitle = qActAccount.CurrGLDSYSDistrict.AcctTitle
                ' The leading part of the result is removed before it becomes the clip text: the
                ' first 7 characters for the QDBI data type and the first 4 otherwise. The rest of
                ' the trimmed string is kept.
                If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                    qActAccount.ClipText = Mid(strResult, 8, _
                        Len(Trim(strResult)) - 7)
                Else
                    qActAccount.ClipText = Mid(strResult, 5, _
                    Len(Trim(strResult)) - 4)
                End If

            End If
        End If

    End Sub

    Private Sub mnuSaveandStay_Click(sender As Object, e As EventArgs) Handles mnuSaveandStay.Click
        cmdCentral("SaveandStay")
    End Sub

    Private Sub mnuPrintScreen_Click(sender As Object, e As EventArgs) Handles mnuPrintScreen.Click
        cmdCentral("PrintScreen")
    End Sub

    Private Sub mnuCancel_Click(sender As Object, e As EventArgs) Handles mnuCancel.Click
        cmdCentral("Cancel")
    End Sub

    Private Sub mnuPrev_Click(sender As Object, e As EventArgs) Handles mnuPrev.Click
        cmdCentral("Prev")
    End Sub

    Private Sub mnuNext_Click(sender As Object, e As EventArgs) Handles mnuNext.Click
        cmdCentral("Next")
    End Sub

    Private Sub mnuExit_Click(sender As Object, e As EventArgs) Handles mnuExit.Click
        cmdCentral("Cancel")
    End Sub

    ''' <summary>
    ''' Switching to accrual in Add mode re-checks auto numbering for the AR odometer and either
    ''' shows "*NEW*" or opens the number field for typing.
    ''' </summary>
    Private Sub rdoTypeAccrual_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTypeAccrual.CheckedChanged
        If rdoTypeAccrual.Checked Then

            pARTypein = "AR"
            If pStatein = Declarations.OptionType.Add Then
                booValidate = True
                If ValidateOdometer("ARS010", "AR") Then
                    qtxtRecNum.Text = "*NEW*"
                    qtxtRecNum.Editable = False
                    qtxtRecNum.Enabled = False
                Else
                    qtxtRecNum.Text = ""
                    qtxtRecNum.Editable = True
                    qtxtRecNum.Enabled = True
                End If
                booValidate = False

            End If
        End If

        DisplayUsersec()

    End Sub

    ''' <summary>
    ''' The XR radio also controls whether the revenue flag may be set; the flag is only available
    ''' while XR is chosen.
    ''' </summary>
    Private Sub rdoTypeXR_CheckedChanged(sender As Object, e As EventArgs) Handles rdoTypeXR.CheckedChanged
        If rdoTypeXR.Checked Then
            chkRevenue.Enabled = True
            pARTypein = "XR"
            If pStatein = Declarations.OptionType.Add Then
                booValidate = True
                If ValidateOdometer("ARS011", "AS") Then
                    qtxtRecNum.Text = "*NEW*"
                    qtxtRecNum.Editable = False
                    qtxtRecNum.Enabled = False
                Else
                    qtxtRecNum.Text = ""
                    qtxtRecNum.Editable = True
                    qtxtRecNum.Enabled = True
                End If
                booValidate = False

            End If
        Else
            chkRevenue.Enabled = False
        End If

        DisplayUsersec()

    End Sub

    ''' <summary>
    ''' Numeric entries are re-padded to six digits. A typed "*NEW*" is accepted only when the
    ''' odometer for the current type is set up, and otherwise it is cleared and focus is kept.
    ''' </summary>
    Private Sub qtxtRecNum_Validating(sender As Object, e As CancelEventArgs) Handles qtxtRecNum.Validating

        If qtxtRecNum.Text.Trim <> "" Then
            If qtxtRecNum.Text.Trim <> "*NEW*" Then
                If IsNumeric(qtxtRecNum.Text) Then
                    qtxtRecNum.Text = String.Format("{0:000000}", CInt(qtxtRecNum.Text))
                Else
                    modValidations.StatusBarSetMSG(tslStatus, "Invalid Value")
                    qtxtRecNum.Text = ""
                    e.Cancel = True
                End If
            Else

                Dim strPoType As String
                Dim strOdoType As String
                If pARTypein = "XR" Then
                    strPoType = "ARS011"
                    strOdoType = "AS"
                Else
                    strPoType = "ARS010"
                    strOdoType = "AR"
                End If

                ' ValidateOdometer asks the server only while booValidate is True.
                booValidate = True
                If Not ValidateOdometer(strPoType, strOdoType) Then
                    modValidations.StatusBarSetMSG(tslStatus, "Odometer not set up for " & strOdoType)
                    qtxtRecNum.Text = ""
                    e.Cancel = True
                End If
                booValidate = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Called from the worker thread. BeginInvoke queues UpdateClipText on the UI thread with the
    ''' account text.
    ''' </summary>
    Private Sub UpdateAccountClass(ByVal clipText As String)
        'uSE INVOKE, to prevent cross threading exception
        Me.BeginInvoke(New UpdateAcctClassClipText(AddressOf UpdateClipText), clipText)
        Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Signature used to marshal the returned account text to UpdateClipText.
    ''' </summary>
    Private Delegate Sub UpdateAcctClassClipText(ByVal clipText As String)

    ''' <summary>
    ''' Clears the screen after a successful add and loads the same defaults as LoadParms's Add
    ''' branch, keeping the current record type.
    ''' </summary>
    Private Sub ResetDataAfterAdd()
        ' The status text is saved first, because the odometer check below can clear it. It is put
        ' back at the end only if the reset left the status empty.
        Dim strCurStatus As String = tslStatus.Text

        Dim strPoType As String
        Dim strOdoType As String

        booValidate = False
        qtxtDesc.Text = ""
        qmnyAmount.Text = ""
        qtxtPO.Text = ""
        qtxtReference.Text = ""
        qtxtvendor.Text = ""
        qdtedate.ClearDate()
        If objDARExpected.Kind = "1" Then
            chkRevenue.Checked = True
        Else
            chkRevenue.Checked = False
        End If

        If pARTypein = "XR" Then
            rdoTypeXR.Checked = _canAddARS011
            rdoTypeAccrual.Checked = False
            chkRevenue.Enabled = True
            strPoType = "ARS011"
            strOdoType = "AS"
            ' Here the user's ar_post object is used only when it is numeric; otherwise the site
            ' option ArPost is used.
            If IsNumeric(UserSecurity.ARS011.ar_post.Trim) = False Then
                qtxtRcvObject.Text = String.Format(strObjFormat, CInt(objCSSFOption.ArPost))
            Else
                qtxtRcvObject.Text = String.Format(strObjFormat, CInt(UserSecurity.ARS011.ar_post.Trim))
            End If

        Else
            rdoTypeAccrual.Checked = _canAddARS010
            rdoTypeXR.Checked = False
            chkRevenue.Enabled = False
            strPoType = "ARS010"
            strOdoType = "AR"
            qtxtRcvObject.Text = String.Format(strObjFormat, CInt(objCSSFOption.ArSetup))
        End If

        Dim strObjectMsg As String = ""
        If CheckObject(qtxtRcvObject.Text, objDistrict, strObjectMsg) Then
            lblRcvObject.Text = objCAFieldDef.Name
        Else
            lblRcvObject.Text = ""
        End If

        rdoTypeAccrual.Enabled = _canAddARS010
        rdoTypeXR.Enabled = _canAddARS011
        qdtedate.Value = AppDateCurFY.App_date
        qActAccount.ClipText = objDistrict.AcctPreset
        booValidate = True
        ' Focus goes to the date when the next number will be drawn automatically, or to the empty
        ' number field when it must be typed.
        If ValidateOdometer(strPoType, strOdoType) Then
            booValidate = False
            qtxtRecNum.Text = "*NEW*"
            qdtedate.Focus()
        Else
            booValidate = False
            qtxtRecNum.Text = ""
            qtxtRecNum.Focus()
        End If
        ' booValidate is left True after the reset.
        booValidate = True

        ' Puts back the save message only when nothing newer has replaced it.
        If tslStatus.Text.Trim.Length = 0 Then
            modValidations.StatusBarSetMSG(tslStatus, strCurStatus)
        End If

    End Sub

    ''' <summary>
    ''' Pseudo mode is left first, so the returned value is read as a real account.
    ''' </summary>
    Private Sub UpdateClipText(ByVal clipText As String)
        If qActAccount.PseudoMode Then
            qActAccount.ToggleAccountMode()
        End If

        qActAccount.ClipText = clipText
    End Sub

    ''' <summary>
    ''' Checks the receiving object as the field is left and refreshes its name. The fixed control
    ''' objects are refused only by ValidateAllfields.
    ''' </summary>
    Private Sub qtxtRcvObject_Validating(sender As Object, e As CancelEventArgs) Handles qtxtRcvObject.Validating

        Dim strObjectMsg As String = ""
        If Not CheckObject(qtxtRcvObject.Text, objDistrict, strObjectMsg) Then
            e.Cancel = True
            modValidations.StatusBarSetMSG(tslStatus, "Invalid Object: " & strObjectMsg)
            lblRcvObject.Text = ""
            Exit Sub
        Else
            If objCAFieldDef.GlType = "CT" Or objCAFieldDef.GlType = "CA" Then
                e.Cancel = True
                modValidations.StatusBarSetMSG(tslStatus, "Cannot be a Cash or Control Object")
                Exit Sub
            Else
                lblRcvObject.Text = objCAFieldDef.Name
            End If
        End If

        Exit Sub

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        TELTANORSystem.GUI.GlobalDialogs.TELTANORAbout.LaunchAbout()
    End Sub

    ''' <summary>
    ''' Non-empty amounts are reformatted with grouping and two decimals when the field is left.
    ''' </summary>
    Private Sub qmnyAmount_Validating(sender As Object, e As CancelEventArgs) Handles qmnyAmount.Validating
        If qmnyAmount.Text <> "" Then
            qmnyAmount.Text = String.Format("{0:##,###,##0.00}", CDec(qmnyAmount.Text))
        End If
    End Sub

    ''' <summary>
    ''' Resets the caption on every resize, with the short caption as a fallback if the first call
    ''' throws.
    ''' </summary>
    Private Sub frmArSetup_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        Try
            CoreRoutines.SetupFormCaption(Me, "GLAR - Set Up Receivables", TELTANORClass.UserDiNo & " - " & TELTANORClass.UserDiName, "TELTANOR/OASIS")
        Catch
            CoreRoutines.SetupFormCaption(Me, "GLAR", TELTANORClass.UserDiNo & " - " & TELTANORClass.UserDiName, "TELTANOR/OASIS")
        End Try
    End Sub

    Private Sub qdtedate_ValueChanged(sender As Object, e As EventArgs) Handles qdtedate.ValueChanged

    End Sub

    Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        ClearDatesOnForm(Me)

    End Sub

    ''' <summary>
    ''' Clears every date picker of the exact picker type. The type is compared with Is, so
    ''' subclasses of the picker are not cleared. It must run after InitializeComponent, which
    ''' creates the controls.
    ''' </summary>
    Friend Sub ClearDatesOnForm(ByVal theForm As Form)

        Dim arrControls As ArrayList = getAllControlsOnForm(theForm)
        For Each ctl As Control In arrControls
            If ctl.GetType Is GetType(TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2) Then
                CType(ctl, TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2).ClearDate()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Returns the controls gathered by the shared helper for the given form.
    ''' </summary>
    Public Function getAllControlsOnForm(ByVal theForm As Form) As ArrayList
        Return modValidations.getAllControlsOnForm(theForm)

    End Function


    ''' <summary>
    ''' Hands the four permission fields to the main form's ARS checks. EnableRadios and the Add
    ''' code read them afterwards.
    ''' </summary>
    Private Sub GetUsersecs()

        EntryPoint._frmMain.CanAddARS(_canAddARS010, _canAddARS011, False, False)
        EntryPoint._frmMain.CanChangeARS(_canChangeARS010, _canChangeARS011, False, False)

    End Sub

    ''' <summary>
    ''' When adding, a type the user may not add is disabled and unchecked. In Change mode the
    ''' radios are only enabled or disabled, and LoadParms then disables both anyway.
    ''' </summary>
    Private Sub EnableRadios()

        Select Case pStatein
            Case Declarations.OptionType.Add
                If _canAddARS010 Then
                    rdoTypeAccrual.Enabled = True
                Else
                    rdoTypeAccrual.Enabled = False
                    rdoTypeAccrual.Checked = False
                End If

                If _canAddARS011 Then
                    rdoTypeXR.Enabled = True
                Else
                    rdoTypeXR.Enabled = False
                    rdoTypeXR.Checked = False
                End If

            Case Declarations.OptionType.Change
                If _canChangeARS010 Then
                    rdoTypeAccrual.Enabled = True
                Else
                    rdoTypeAccrual.Enabled = False
                End If

                If _canChangeARS011 Then
                    rdoTypeXR.Enabled = True
                Else
                    rdoTypeXR.Enabled = False
                End If

        End Select

    End Sub

    ''' <summary>
    ''' Shows the user's ARS010 and ARS011 security settings side by side in the security label.
    ''' </summary>
    Private Sub DisplayUsersec()
        Dim strUserLimits As String
        strUserLimits = "ARS010:" & UserSecurity.ARS010.ToString.TrimEnd & "/" & _
            "ARS011:" & UserSecurity.ARS011.ToString.TrimEnd
        modValidations.StatusBarSetMSG(tslUserSec, strUserLimits)


    End Sub

    ''' <summary>
    ''' A numeric vendor is passed through GetFixedLengthString with width 6 and fill character "0".
    ''' </summary>
    Private Sub qtxtvendor_Validating(sender As Object, e As CancelEventArgs) Handles qtxtvendor.Validating
        With qtxtvendor
            If IsNumeric(.Text) Then .Text = CoreRoutines.GetFixedLengthString(.Text, 6, "0"c, False)
        End With
    End Sub

    ''' <summary>
    ''' Writes a numeric value fitted to the box's MaxLength. A numeric NewValue wins, then numeric
    ''' current text. Otherwise the trimmed NewValue is written as it is. Returns the value written,
    ''' and errors are ignored.
    ''' </summary>
    Private Function FormatNumericTextBox(ByVal qtb As TELTANORTextBox, _
     Optional ByVal NewValue As String = "") As String

        Dim strNewValue As String = Trim(NewValue)
        Try
            With qtb
                If IsNumeric(strNewValue) Then
                    strNewValue = CoreRoutines.GetFixedLengthString(strNewValue, qtb.MaxLength, _
                        "0"c, False)
                Else
                    If IsNumeric(.Text) Then
                        strNewValue = CoreRoutines.GetFixedLengthString(.Text, qtb.MaxLength, _
                        "0"c, False)
                    End If
                End If
                .Text = strNewValue

            End With
        Catch ex As Exception

        End Try

        Return strNewValue

    End Function

    ''' <summary>
    ''' Polls the lookup's returned value every 100 ms until it is not blank. The cancellation
    ''' sentinel ends the loop without touching the account and is cleared for the next lookup; any
    ''' other value is sent to the UI thread.
    ''' </summary>
    Private Sub BackgroundWorkerAR_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerAR.DoWork
        Dim strAccountLookupReturned As String = ""

        Do Until strAccountLookupReturned.Trim.Length > 0
            strAccountLookupReturned = GLLookupWrapper.AccountReturned
            System.Threading.Thread.Sleep(100)
        Loop

        If strAccountLookupReturned = "CancellationHasBeenMandated" Then
            GLLookupWrapper.AccountReturned = ""
            Exit Sub
        End If

        UpdateAccountClass(strAccountLookupReturned)

    End Sub

    ''' <summary>
    ''' Hides the indicator label whether the lookup ended with an account or was cancelled.
    ''' </summary>
    Private Sub BackgroundWorkerAR_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerAR.RunWorkerCompleted
        tslAccountLookupActive.Visible = False
    End Sub

    ''' <summary>
    ''' Clicking the indicator cancels the lookup the same way closing the form does. DoEvents lets
    ''' pending messages run while the worker sees the sentinel.
    ''' </summary>
    Private Sub tslAccountLookupActive_Click(sender As Object, e As EventArgs) Handles tslAccountLookupActive.Click

        Try
            If BackgroundWorkerAR.IsBusy Then
                If BackgroundWorkerAR.WorkerSupportsCancellation Then
                    GLLookupWrapper.CloseLookup()
                    BackgroundWorkerAR.CancelAsync()
                    GLLookupWrapper.AccountReturned = "CancellationHasBeenMandated"
                    Application.DoEvents()
                End If
            End If
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Clears the status message from the status strip's context menu.
    ''' </summary>
    Private Sub cmsStatus_Clear_Click(sender As Object, e As EventArgs) Handles cmsStatus_Clear.Click
        Try
            tslStatus.Text = ""
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Copies the status message to the clipboard. Errors such as a locked clipboard are ignored.
    ''' </summary>
    Private Sub cmsStatus_Copy_Click(sender As Object, e As EventArgs) Handles cmsStatus_Copy.Click
        Try
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetText(tslStatus.Text)

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Releasing any mouse button on the status label opens its context menu at the cursor.
    ''' </summary>
    Private Sub tslStatus_MouseUp(sender As Object, e As MouseEventArgs) Handles tslStatus.MouseUp
        Try
            cmsStatus.Show(New Point(Cursor.Position.X, Cursor.Position.Y))
        Catch ex As Exception

        End Try
    End Sub
End Class
