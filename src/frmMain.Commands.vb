' Holds the menu and toolbar command handlers of the main form for its two search tabs, ARS010 and
' ARS020. The name of the selected tab decides which set of controls each handler reads. Searching
' checks the tab's criteria and sets the shared booError flag. If that passes, it builds one
' pipe-delimited parameter string, sends it through the socket proxy and hands booServerResponse
' to ServerResponse. When the search returns exactly one row, that row is opened at once. Clearing
' resets the criteria from stored settings, and reporting starts an external report program with a
' command line built from the same criteria.
Imports TELTANORSystem.Databases.GLDSYS
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.IO
Imports TELTANORSystem.Imports
Imports TELTANORSystem.Security
Imports TELTANORSystem.ConstantsAndStructures.TELTANOREnumeratedTypes
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.GUI.Browses
Imports TELTANORSystem.Exports
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.Utilities
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.GUI
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.GUI.Controls.TELTANORCurrencyTextBox

Partial Public Class frmMain
    Inherits Form
    Implements ITerminator
#Region " FORM SPECIFIC "
    ''' <summary>
    ''' Runs a search in three stages: check the criteria, send one server command, then open the
    ''' row if there is only one. The cursor is set to wait and the whole form is disabled for the
    ''' duration, so the user cannot change the criteria while the command is running. The form is
    ''' enabled again at the end.
    ''' </summary>
    Private Sub cmdSearch()
        Dim strParameters As String
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
        Me.Enabled = False

        ' Only the two search tabs are checked here. On any other tab booError keeps whatever
        ' value it already had.
        Select Case SSTMain.SelectedTab.Name
            Case "ARS010"
                ' The type check has to run first because its Else branch is the only place
                ' booError is reset to False. The later checks can only set it to True. If one of
                ' them were moved above this check, a failure it found could be wiped out.
                If Not ARS010chkTypeAR.Checked And Not ARS010chkTypeXR.Checked Then
                    DisplayStatus("At least one type must be selected")
                    ARS010chkTypeXR.Focus()
                    booError = True
                Else
                    booError = False
                End If
                If IsNumeric(ARS010qtxtFromRecNum.Text) AndAlso IsNumeric(ARS010qtxtToRecNum.Text) Then
                    ' IsNumeric also accepts text such as "1.5", so the numbers are compared as
                    ' shown, decimals included.
                    Dim decFrom As Decimal = CDec(ARS010qtxtFromRecNum.Text)
                    Dim decTo As Decimal = CDec(ARS010qtxtToRecNum.Text)
                    If decTo < decFrom Then
                        DisplayStatus("'To' number cannot be less than 'From' number")
                        ARS010qtxtToRecNum.Focus()
                        booError = True
                    End If
                ElseIf IsNumeric(ARS010qtxtFromRecNum.Text) AndAlso Not IsNumeric(ARS010qtxtToRecNum.Text) Then
                    ' When only 'From' is given, 'To' is copied from it so that a single record is
                    ' searched. For example, From "120" with To blank sends 120 to 120.
                    ARS010qtxtToRecNum.Text = ARS010qtxtFromRecNum.Text
                ElseIf Not IsNumeric(ARS010qtxtFromRecNum.Text) AndAlso IsNumeric(ARS010qtxtToRecNum.Text) Then
                    DisplayStatus("'From' number must be entered if 'To' number is entered")
                    ARS010qtxtToRecNum.Focus()
                    booError = True
                End If
                ' The object is sent as a number, so text that is not one is refused here.
                If ARS010qtxtRcvObject.Text.Trim <> "" AndAlso Not IsNumeric(ARS010qtxtRcvObject.Text) Then
                    DisplayStatus("Invalid Rcv Object")
                    ARS010qtxtRcvObject.Focus()
                    booError = True
                End If
            Case "ARS020"
                ' Works the same way as the ARS010 check above, including resetting booError, but
                ' uses the ARS020 controls and messages.
                If Not ARS020chkTypeAR.Checked And Not ARS020chkTypeXR.Checked Then
                    DisplayStatus("At least one type must be selected")
                    ARS020chkTypeXR.Focus()
                    booError = True
                Else
                    booError = False
                End If
                If IsNumeric(ARS020qtxtFromRecNum.Text) AndAlso IsNumeric(ARS020qtxtToRecNum.Text) Then
                    Dim decFrom As Decimal = CDec(ARS020qtxtFromRecNum.Text)
                    Dim decTo As Decimal = CDec(ARS020qtxtToRecNum.Text)
                    If decTo < decFrom Then
                        DisplayStatus("Receivable 'To' number cannot be less than 'From' number")
                        ARS020qtxtToRecNum.Focus()
                        booError = True
                    End If
                ElseIf IsNumeric(ARS020qtxtFromRecNum.Text) AndAlso Not IsNumeric(ARS020qtxtToRecNum.Text) Then
                    ARS020qtxtToRecNum.Text = ARS020qtxtFromRecNum.Text
                ElseIf Not IsNumeric(ARS020qtxtFromRecNum.Text) AndAlso IsNumeric(ARS020qtxtToRecNum.Text) Then
                    DisplayStatus("Receivable 'From' number must be entered if 'To' number is entered")
                    ARS020qtxtToRecNum.Focus()
                    booError = True
                End If
                If ARS020qtxtRcvObject.Text.Trim <> "" AndAlso Not IsNumeric(ARS020qtxtRcvObject.Text) Then
                    DisplayStatus("Invalid Rcv Object")
                    ARS020qtxtRcvObject.Focus()
                    booError = True
                End If
        End Select
        ' The second Select goes over the tab again, so each tab's parameter string is only built
        ' once its criteria have passed.
        If booError = False Then
            Select Case SSTMain.SelectedTab.Name
                Case "ARS010"

                    ' Clears the results of the previous search before the new command is sent.
                    ReDim arrDARExpected010(0)
                    Application.DoEvents()
                    ' Fields are sent in a fixed position order separated by "|", and every field
                    ' ends with its own "|". Empty criteria still add an empty field so that later
                    ' fields stay in their places. The first fields are the user's district number
                    ' and two year values. On this tab both year values are the current UserYear.
                    strParameters = UserDiNo & "|"
                    strParameters &= UserYear & "|"
                    strParameters &= UserYear & "|"
                    If ARS010chkTypeAR.Checked Then
                        strParameters &= "Y|"
                    Else
                        strParameters &= "N|"
                    End If
                    If ARS010chkTypeXR.Checked Then
                        strParameters &= "Y|"
                    Else
                        strParameters &= "N|"
                    End If
                    ' The via code is "3" when both revenue and reserve are checked and "2" for
                    ' revenue alone. Anything else, including reserve alone or neither box, sends
                    ' "1".
                    If ARS010chkViaRevenue.Checked And ARS010chkViaReserve.Checked Then
                        strParameters &= "3|"
                    ElseIf ARS010chkViaRevenue.Checked Then
                        strParameters &= "2|"
                    Else
                        strParameters &= "1|"
                    End If
                    strParameters &= ARS010qtxtFromRecNum.Text & "|"
                    strParameters &= ARS010qtxtToRecNum.Text & "|"
                    ' #12/31/1899# is treated as the date control's empty value, and an empty date
                    ' is sent as an empty field. Set dates go out as yyyyMMdd, for example
                    ' 20240315.
                    If ARS010qdteFromDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS010qdteFromDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    If ARS010qdteToDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS010qdteToDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    strParameters &= ARS010qtxtFromReference.Text & "|"
                    strParameters &= ARS010qtxtToReference.Text & "|"
                    strParameters &= ARS010qtxtDesc.Text & "|"
                    ' ClipText is sent as it stands, so a cleared account field carries the "?"
                    ' pattern that cmdClearFields puts in.
                    strParameters &= ARS010qactAccount.ClipText & "|"
                    If ARS010qmnyFromAmount.Text.Trim <> "" Then
                        ' Amounts are sent multiplied by 100. For example, 25.50 is sent as 2550.
                        ' A blank amount is sent as 0, not as an empty field.
                        strParameters &= CDbl(ARS010qmnyFromAmount.Text) * 100 & "|"
                    Else
                        strParameters &= "0|"
                    End If
                    If ARS010qmnyToAmount.Text.Trim <> "" Then
                        strParameters &= CDbl(ARS010qmnyToAmount.Text) * 100 & "|"
                    Else
                        strParameters &= "0|"
                    End If
                    If ARS010qdteFromAuditDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS010qdteFromAuditDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    If ARS010qdteToAuditDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS010qdteToAuditDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    strParameters &= ARS010qtxtFromAuditId.Text & "|"
                    strParameters &= ARS010qtxtToAuditId.Text & "|"
                    If ARS010qtxtRcvObject.Text.Trim <> "" Then
                        ' Padded to eight digits, for example "123" becomes "00000123". Text that
                        ' is not numeric was refused above.
                        strParameters &= String.Format("{0:00000000}", CInt(ARS010qtxtRcvObject.Text)) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    ' The last field is fixed at 1 on this tab. The ARS020 search sends the
                    ' years-back choice in the same position.
                    strParameters &= "1|"
                    ' The response flag is cleared before each command so that a value left over
                    ' from an earlier command is not passed to ServerResponse.
                    booServerResponse = False
                    ' The "53", "03", "01" codes pick the command on the server side. The ARS020
                    ' search differs only in its third code, "02", and in its parameters.
                    _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "53", "03", "01", "N", strParameters))
                    ServerResponse(booServerResponse)
                Case "ARS020"

                    ReDim arrDARExpected020(0)
                    strParameters = UserDiNo & "|"
                    ' The first year field here is the year before UserYear, padded to two digits.
                    ' For example, a UserYear of "10" gives "09", followed by "10".
                    strParameters &= String.Format("{0:00}", CInt(UserYear) - 1) & "|"
                    strParameters &= UserYear & "|"

                    If ARS020chkTypeAR.Checked Then
                        strParameters &= "Y|"
                    Else
                        strParameters &= "N|"
                    End If
                    If ARS020chkTypeXR.Checked Then
                        strParameters &= "Y|"
                    Else
                        strParameters &= "N|"
                    End If
                    If ARS020chkViaRevenue.Checked And ARS020chkViaReserve.Checked Then
                        strParameters &= "3|"
                    ElseIf ARS020chkViaRevenue.Checked Then
                        strParameters &= "2|"
                    Else
                        strParameters &= "1|"
                    End If
                    strParameters &= ARS020qtxtFromRecNum.Text & "|"
                    strParameters &= ARS020qtxtToRecNum.Text & "|"
                    If ARS020qdteFromDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS020qdteFromDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    If ARS020qdteToDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS020qdteToDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    strParameters &= ARS020qtxtFromReference.Text & "|"
                    strParameters &= ARS020qtxtToReference.Text & "|"
                    strParameters &= ARS020qtxtDesc.Text & "|"
                    strParameters &= ARS020qactAccount.ClipText & "|"
                    If ARS020qmnyFromAmount.Text.Trim <> "" Then
                        strParameters &= CDbl(ARS020qmnyFromAmount.Text) * 100 & "|"
                    Else
                        strParameters &= "0|"
                    End If
                    If ARS020qmnyToAmount.Text.Trim <> "" Then
                        strParameters &= CDbl(ARS020qmnyToAmount.Text) * 100 & "|"
                    Else
                        strParameters &= "0|"
                    End If
                    If ARS020qdteFromAuditDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS020qdteFromAuditDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    If ARS020qdteToAuditDate.DateOnScreen <> #12/31/1899# Then
                        strParameters &= String.Format("{0:yyyyMMdd}", ARS020qdteToAuditDate.DateOnScreen) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    strParameters &= ARS020qtxtFromAuditId.Text & "|"
                    strParameters &= ARS020qtxtToAuditId.Text & "|"
                    ' Text in the Rcv Object field was already checked as numeric, so CInt here
                    ' receives a number, padded to eight digits as on the ARS010 tab.
                    If ARS020qtxtRcvObject.Text.Trim <> "" Then
                        strParameters &= String.Format("{0:00000000}", CInt(ARS020qtxtRcvObject.Text)) & "|"
                    Else
                        strParameters &= "|"
                    End If
                    ' "+" binds tighter than "&", so the index is incremented before it is joined.
                    ' The first entry in the drop-down sends 1, the second sends 2.
                    strParameters &= qdrpYearsBack.SelectedIndex + 1 & "|"
                    booServerResponse = False
                    _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "53", "03", "02", "N", strParameters))
                    ServerResponse(booServerResponse)
            End Select
        End If
        ' Lets pending window messages run before the grid row count is read.
        Application.DoEvents()

        ' The automatic open is skipped when validation failed, or when the QuickChange or
        ' QuickSearch flag is set.
        If Not booError AndAlso Not QuickChange AndAlso Not QuickSearch Then
            Select Case SSTMain.SelectedTab.Name
                Case "ARS010"
                    ' When exactly one row comes back, that row is made current and opened
                    ' straight away, so the user does not have to pick it.
                    If ARS010qgrdSetUp.RowCount = 1 Then
                        ARS010qgrdSetUp.CurrentCell = ARS010qgrdSetUp.Rows(0).Cells(0)
                        ChangeExpectedReceivables(0)
                    End If
                Case "ARS020"
                    If ARS020qgrdPostRecs.RowCount = 1 Then
                        ARS020qgrdPostRecs.CurrentCell = ARS020qgrdPostRecs.Rows(0).Cells(0)
                        ChangePostReceipts(0)
                    End If
            End Select

        End If

        ' Restores the cursor and enables the form again on every path, including after a
        ' validation failure.
        Cursor.Current = Cursors.Default
        Me.Enabled = True
    End Sub
    ''' <summary>
    ''' Switches the form into inspect mode. The work is done in SetState.
    ''' </summary>
    Private Sub cmdInspect()
        SetState(FormStateConstants.InspectState)
    End Sub
    ''' <summary>
    ''' Delete is dispatched on the tab name. On the ARS010 tab the work is done in
    ''' DeleteExpectedReceivables.
    ''' </summary>
    Private Sub cmdDelete()
        Select Case SSTMain.SelectedTab.Name
            Case "ARS010"
                DeleteExpectedReceivables()
            Case "ARS020"
        End Select
    End Sub
    ''' <summary>
    ''' Sends an image of this form to the printer and reports that in the status bar.
    ''' </summary>
    Private Sub cmdPrintScreen()
        TELTANORFormPrinter.PrintForm(Me, True, True)
        modValidations.StatusBarSetMSG(tslStatus, "Screen print has been routed to local printer")
    End Sub
    ''' <summary>
    ''' Switches the form into update mode through SetState.
    ''' </summary>
    Private Sub cmdChange()
        SetState(FormStateConstants.UpdateState)
    End Sub
    ''' <summary>
    ''' Resets the current tab's criteria. Each checkbox is ticked only when its stored setting
    ''' under "GENERAL" reads exactly "1". Every text, date, amount and audit field is then emptied.
    ''' </summary>
    Private Sub cmdClearFields()
        Dim value As String
        Select Case SSTMain.SelectedTab.Name
            Case "ARS010"
                value = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHAR", 1)
                If value = "1" Then
                    _frmMain.ARS010chkTypeAR.Checked = True
                Else
                    _frmMain.ARS010chkTypeAR.Checked = False
                End If
                value = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHXR", 1)
                If value = "1" Then
                    _frmMain.ARS010chkTypeXR.Checked = True
                Else
                    _frmMain.ARS010chkTypeXR.Checked = False
                End If
                ' The XR quick option is chosen only when XR alone is ticked. Every other
                ' combination, including neither box ticked, selects AR, so exactly one of the two
                ' options is always on.
                If _frmMain.ARS010chkTypeAR.Checked = False AndAlso _frmMain.ARS010chkTypeXR.Checked Then
                    _frmMain.optQuickAR01.Checked = False
                    _frmMain.optQuickXR01.Checked = True
                Else
                    _frmMain.optQuickXR01.Checked = False
                    _frmMain.optQuickAR01.Checked = True
                End If

                value = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHRESERVE", 1)
                If value = "1" Then
                    _frmMain.ARS010chkViaReserve.Checked = True
                Else
                    _frmMain.ARS010chkViaReserve.Checked = False
                End If
                value = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHREVENUE", 1)
                If value = "1" Then
                    _frmMain.ARS010chkViaRevenue.Checked = True
                Else
                    _frmMain.ARS010chkViaRevenue.Checked = False
                End If

                ARS010qtxtFromRecNum.Text = ""
                ARS010qtxtToRecNum.Text = ""
                ARS010qdteFromDate.ClearDate()
                ARS010qdteToDate.ClearDate()
                ARS010qtxtDesc.Text = ""
                ARS010qtxtFromReference.Text = ""
                ARS010qtxtToReference.Text = ""
                ' The account mask is filled with one "?" per position of the district's account
                ' class length. For example, a length of 4 gives "????".
                ARS010qactAccount.ClipText = New String("?"c, objDistrict.AcctclassLen)
                ARS010qmnyFromAmount.Text = ""
                ARS010qmnyToAmount.Text = ""
                ARS010qdteFromAuditDate.ClearDate()
                ARS010qdteToAuditDate.ClearDate()
                ARS010qtxtFromAuditId.Text = ""
                ARS010qtxtToAuditId.Text = ""
                ARS010qtxtRcvObject.Text = ""
            Case "ARS020"
                value = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHAR", 1)
                If value = "1" Then
                    _frmMain.ARS020chkTypeAR.Checked = True
                Else
                    _frmMain.ARS020chkTypeAR.Checked = False
                End If
                value = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHXR", 1)
                If value = "1" Then
                    _frmMain.ARS020chkTypeXR.Checked = True
                Else
                    _frmMain.ARS020chkTypeXR.Checked = False
                End If
                ' Applies the same AR/XR quick-option rule as on the ARS010 tab, using the ARS020
                ' settings and options.
                If _frmMain.ARS020chkTypeAR.Checked = False AndAlso _frmMain.ARS020chkTypeXR.Checked Then
                    _frmMain.optQuickAR02.Checked = False
                    _frmMain.optQuickXR02.Checked = True
                Else
                    _frmMain.optQuickXR02.Checked = False
                    _frmMain.optQuickAR02.Checked = True
                End If

                value = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHRESERVE", 1)
                If value = "1" Then
                    _frmMain.ARS020chkViaReserve.Checked = True
                Else
                    _frmMain.ARS020chkViaReserve.Checked = False
                End If
                value = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHREVENUE", 1)
                If value = "1" Then
                    _frmMain.ARS020chkViaRevenue.Checked = True
                Else
                    _frmMain.ARS020chkViaRevenue.Checked = False
                End If

                ARS020qtxtFromRecNum.Text = ""
                ARS020qtxtToRecNum.Text = ""
                ARS020qdteFromDate.ClearDate()
                ARS020qdteToDate.ClearDate()
                ARS020qtxtDesc.Text = ""
                ARS020qtxtFromReference.Text = ""
                ARS020qtxtToReference.Text = ""
                ARS020qactAccount.ClipText = New String("?"c, objDistrict.AcctclassLen)
                ARS020qmnyFromAmount.Text = ""
                ARS020qmnyToAmount.Text = ""
                ARS020qdteFromAuditDate.ClearDate()
                ARS020qdteToAuditDate.ClearDate()
                ARS020qtxtFromAuditId.Text = ""
                ARS020qtxtToAuditId.Text = ""
                ARS020qtxtRcvObject.Text = ""
        End Select
        ' Security is applied again last, after every checkbox and field has been reset.
        SetUpSecurity()
    End Sub
    ''' <summary>
    ''' Starts the external financial report program for the selected tab. The tab is matched by
    ''' index here, not by name. ARS010 sends the ARS100 input file and ARS020 sends ARS200. Record
    ''' numbers, references and dates are passed as "name=value" pairs.
    ''' </summary>
    Private Sub cmdReport()
        Dim strInputFile As String = ""
        Dim strRecPar = ", fromrec="
        Dim strRecParT = ", torec="
        Dim strRefPar = ", fromref="
        Dim strRefParT = ", toref="
        Dim strDatePar = ", fromdate="
        Dim strDateParT = ", todate="

        If SSTMain.SelectedIndex = TAB_ARS010 Then 'account searches
            strInputFile = "ARS100"
            strRecPar &= ARS010qtxtFromRecNum.Text
            strRecParT &= ARS010qtxtToRecNum.Text
            strRefPar &= ARS010qtxtFromReference.Text
            strRefParT &= ARS010qtxtToReference.Text
            ' When the date is not accepted, the 18991231 value is sent instead, matching the
            ' empty-date value used by the search.
            If IsDate(ARS010qdteFromDate.DateOnScreen) Then
                strDatePar &= String.Format("{0:yyyyMMdd}", ARS010qdteFromDate.DateOnScreen)
            Else
                strDatePar &= "18991231"
            End If
            If IsDate(ARS010qdteToDate.DateOnScreen) Then
                strDateParT &= String.Format("{0:yyyyMMdd}", ARS010qdteToDate.DateOnScreen)
            Else
                strDateParT &= "18991231"
            End If
            ' The dates are compared as yyyyMMdd integers, which sort in the same order as the
            ' dates. For example, From 20240315 with To 20240301 shows the message and returns
            ' before anything is launched.
            If CInt(String.Format("{0:yyyyMMdd}", ARS010qdteToDate.DateOnScreen)) < CInt(String.Format("{0:yyyyMMdd}", ARS010qdteFromDate.DateOnScreen)) Then
                MessageBox.Show("From Date cannot be greater than To Date")
                Exit Sub
            End If
        ElseIf SSTMain.SelectedIndex = TAB_ARS020 Then 'function searches
            strInputFile = "ARS200"
            strRecPar &= ARS020qtxtFromRecNum.Text
            strRecParT &= ARS020qtxtToRecNum.Text
            strRefPar &= ARS020qtxtFromReference.Text
            strRefParT &= ARS020qtxtToReference.Text
            If IsDate(ARS020qdteFromDate.DateOnScreen) Then
                strDatePar &= String.Format("{0:yyyyMMdd}", ARS020qdteFromDate.DateOnScreen)
            Else
                strDatePar &= "18991231"
            End If
            If IsDate(ARS020qdteToDate.DateOnScreen) Then
                strDateParT &= String.Format("{0:yyyyMMdd}", ARS020qdteToDate.DateOnScreen)
            Else
                strDateParT &= "18991231"
            End If
            If CInt(String.Format("{0:yyyyMMdd}", ARS020qdteToDate.DateOnScreen)) < CInt(String.Format("{0:yyyyMMdd}", ARS020qdteFromDate.DateOnScreen)) Then
                MessageBox.Show("From Date cannot be greater than To Date")
                Exit Sub
            End If

        End If

        Dim strEXEPath As String
        strEXEPath = TELTANORGlobal.TELTANORPathEXE
        Dim strCriteria As String
        ' The report program is pointed at the same server and port as the client socket.
        Dim strServerName = " SERVER=" & TELTANORStartup.ClientSocket.Server
        Dim strPort = ", PORT=" & TELTANORStartup.ClientSocket.Port
        Dim strSID = ", SID=DEBUG"
        Dim strInputFileTag = ", input-file=" & strInputFile
        Dim strSourceServer = ", source=server"
        Dim strGroupJobgld = ", group=jobgld"
        ' The arguments are one comma-separated string that starts with a space, so they follow
        ' the quoted program path directly. If neither tab matched, input-file is sent empty.
        strCriteria = strServerName & strPort & strSID & strInputFileTag _
                & strSourceServer & strGroupJobgld & strRecPar & strRecParT _
                & strRefPar & strRefParT & strDatePar & strDateParT
        ' Double quotes are stripped so that text typed into a criteria field cannot close or open
        ' a quoted part of the command line.
        strCriteria = strCriteria.Replace("""", "")

        ' The path is wrapped in quotes so that folders containing spaces still work. The program
        ' starts minimized with focus, and Shell returns without waiting for it to finish.
        Shell("""" & IO.Path.Combine(strEXEPath, "TELTANORControlCenter", "TELTANORReportsFIN.exe") & """" _
                      & strCriteria, AppWinStyle.MinimizedFocus, False)

    End Sub

#End Region
End Class
