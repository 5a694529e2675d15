' Validates form input and reports problems through a ToolStripStatusLabel used as a status bar.
' CheckNumeric, CheckCharsNumeric, CheckMandatory and CheckAlphaNumeric return True when the value
' fails. On failure each one writes a message, beeps and sets the shared booError flag, so callers
' treat True as "stop". The status bar helpers write the same text into both Text and Tag, which
' lets StatusBarGetOption fall back to Tag once Text is cleared. ValidateAccount and
' GetAccountByPseudo send a command through _MySocketProxy, wait in ServerResponse, and then read
' shared results such as booValidAcctClass, intAcctStat and strRetAcct. The control-gathering
' helpers flatten a form's control tree into one list for ClearDatesOnForm, and
' MyServerStatusCallBack turns server progress notifications into events.
Imports TELTANORSystem.TELTANORNetBase
Module modValidations
    ''' <summary>
    ''' Gathers controls at every depth through getAllControlsOnForm, so date pickers inside panels,
    ''' tab pages or group boxes are cleared as well as those placed directly on the form.
    ''' </summary>
    Public Sub ClearDatesOnForm(ByRef theForm As Form)
        '*****************************************************************************************************
        'DESCRIPTION: Clears all the dates on a form as passed in
        'PARAMETERS: the form - form containing the datefields
        '*****************************************************************************************************
        Dim Ctl As Control
        Dim FoundControls As ArrayList
        FoundControls = getAllControlsOnForm(theForm)
        For Each Ctl In FoundControls
            ' Matches the exact type only, so controls derived from TELTANORDateTimePicker2 are
            ' left alone.
            If Ctl.GetType Is GetType(TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2) Then
                CType(Ctl, TELTANORSystem.GUI.Controls.TELTANORDateTimePicker2).ClearDate()
            End If
        Next
    End Sub
    ''' <summary>
    ''' Always passes reset True so each caller gets a fresh list; calling getAllControlsOnContainer
    ''' with False from outside would append to whatever the previous call collected.
    ''' </summary>
    Public Function getAllControlsOnForm(ByVal theForm As Form) As ArrayList
        '*****************************************************************************************************
        'DESCRIPTION: Returns an arraylist of all the form controls on the form and all the subcontainers
        'PARAMETERS: theform - form containing the controls
        'RETURNS: ArrayList of Controls
        '*****************************************************************************************************
        Return getAllControlsOnContainer(theForm, True)
    End Function
    ''' <summary>
    ''' The Static list is shared by every call of this function, and the recursion relies on that:
    ''' nested calls pass reset False and add into the same list. Children are added after their
    ''' parent, so a form holding Panel1 (with TextBox1 inside) followed by Button1 yields Panel1,
    ''' TextBox1, Button1.
    ''' </summary>
    Public Function getAllControlsOnContainer(ByVal container As Control, ByVal reset As Boolean) _
    As ArrayList
        '*****************************************************************************************************
        'DESCRIPTION: Return Arraylist of all Controls on the passed in Container
        'PARAMETERS:
        '   Container - Container to look for controls on - recursion based call
        '   reset - Used within recursion to keep track of current call
        'RETURNS: the ArrayList of Control
        '*****************************************************************************************************
        Static ctlArrayList As New ArrayList

        'have to reset the existing ArrayList every time it Is called
        'only at the "top" of the recursive heirarchy - fromForm call
        If reset = True Then
            ' A new list is assigned rather than the old one cleared, so lists returned by earlier
            ' calls keep their contents.
            ctlArrayList = New ArrayList
        End If
        Dim ctlChild As Control
        ' Both branches add the child itself; a child that has controls of its own is also walked,
        ' which gives the depth-first order.
        For Each ctlChild In container.Controls
            'if the control has no sub control ...
            If ctlChild.Controls.Count = 0 Then
                'add it to the ArrayList
                ctlArrayList.Add(ctlChild)
            Else
                ' The recursive call's return value is ignored because it is the same static list
                ' this loop is filling.
                ctlArrayList.Add(ctlChild)
                'get all the controls on that control recursively
                getAllControlsOnContainer(ctlChild, False)
            End If
        Next ctlChild

        'retrun the ArrayList
        Return ctlArrayList
    End Function

    '------------------------------------------------------------------------------------------------------
    Friend Function CheckNumeric(ByRef sbr As System.Windows.Forms.ToolStripStatusLabel, ByRef Value As String, Optional ByRef min As System.Decimal = 0, Optional ByRef Max As System.Decimal = 0, Optional ByRef Positive As Boolean = False, Optional ByRef FieldTitle As String = "Field") As Boolean
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------
        CheckNumeric = False
        ' The tests run in order and the first failure stops the rest. A min or Max of zero
        ' switches that bound off: with min 0 and Max 100, "-5" passes the range test and fails
        ' only when Positive is True, while "150" fails the range test.
        If Not IsNumeric(Value) Then
            StatusBarSetMSG(sbr, "Invalid value for " & FieldTitle)
            Beep()
            CheckNumeric = True
            booError = True
        ElseIf Trim(Value) = "" Then
            StatusBarSetMSG(sbr, FieldTitle & " is required ")
            Beep()
            CheckNumeric = True
            booError = True
        ElseIf (CDec(Value) < min And min <> 0) Or (CDec(Value) > Max And Max <> 0) Then
            StatusBarSetMSG(sbr, FieldTitle & " value must be between " & Format(min, "#,##0.00") & " and " & Format(Max, "#,##0.00"))
            Beep()
            CheckNumeric = True
            booError = True
        ElseIf Positive And CDec(Value) < 0 Then
            StatusBarSetMSG(sbr, FieldTitle & " value must be a postive number")
            Beep()
            CheckNumeric = True
            booError = True
        End If

    End Function

    '------------------------------------------------------------------------------------------------------
    Friend Function CheckCharsNumeric(ByRef sbr As System.Windows.Forms.ToolStripStatusLabel, ByRef Value As String) As Boolean
        '********************************************************************************************
        'VERSION 2.44
        '********************************************************************************************

        Dim intLen As Integer
        Dim intLoop As Integer

        ' Flags the first character that is not a single digit from 0 to 9 and stops there, so
        ' "12a4" fails at its third character. An empty Value skips the loop and passes.
        CheckCharsNumeric = False
        intLen = Len(Value)
        For intLoop = 1 To intLen
            If Not IsNumeric(Mid(Value, intLoop, 1)) OrElse CDbl(Mid(Value, intLoop, 1)) < 0 Or CDbl(Mid(Value, intLoop, 1)) > 9 Then
                StatusBarSetMSG(sbr, "Invalid characters in field")
                Beep()
                CheckCharsNumeric = True
                booError = True
                Exit For
            End If
        Next intLoop


    End Function
    '------------------------------------------------------------------------------------------------------
    Friend Function CheckMandatory(ByRef sbr As System.Windows.Forms.ToolStripStatusLabel, ByRef Value As String, Optional ByRef strMsg As String = "") As Boolean
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------
        CheckMandatory = False

        ' Value counts as missing when Trim leaves nothing, so input of spaces only fails. strMsg
        ' replaces the default text only when it holds something other than spaces.
        If Trim(Value) = "" Then
            If Trim(strMsg) <> "" Then
                StatusBarSetMSG(sbr, strMsg)
            Else
                StatusBarSetMSG(sbr, "This is a Required Field")
            End If
            Beep()
            CheckMandatory = True
            booError = True
        End If

    End Function
    '------------------------------------------------------------------------------------------------------
    Friend Function CheckAlphaNumeric(ByRef sbr As System.Windows.Forms.ToolStripStatusLabel, ByRef Value As String, ByRef length As Integer, Optional ByRef strMsg As String = "") As Boolean
        '********************************************************************************************
        'VERSION 2.44
        '********************************************************************************************

        Dim intLoop As Integer
        Dim strChar As String

        CheckAlphaNumeric = False
        ' Only positions 1 to length are checked, not the whole of Value. With length 3, "ab-"
        ' fails at the hyphen while "abc-" passes; a length of 0 checks nothing and returns False.
        For intLoop = 1 To length
            strChar = Mid(Value, intLoop, 1)
            ' A character passes when it falls in any of the three ranges; the first one that does
            ' not sets the message and ends the loop.
            If Not ((strChar >= "0" And strChar <= "9") _
                    Or (strChar >= "A" And strChar <= "Z") _
                    Or (strChar >= "a" And strChar <= "z")) Then ' does not belong to any set of Characters
                CheckAlphaNumeric = True
                If Trim(strMsg) <> "" Then
                    StatusBarSetMSG(sbr, strMsg)
                Else
                    StatusBarSetMSG(sbr, "This field must be alphanumeric")
                End If
                Beep()
                booError = True
                Exit For
            End If
        Next intLoop
    End Function

    '------------------------------------------------------------------------------------------------------

    Friend Function StripChar(ByRef strIn As String, ByRef strChar As String) As String
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------
        Dim intLoop As Integer
        ' Builds the result one character at a time, keeping each character that differs from
        ' strChar, so "1,234,567" with "," gives "1234567". Because each compare is against a
        ' single character, a strChar longer than one character removes nothing.
        StripChar = ""

        For intLoop = 1 To Len(strIn)
            If Mid(strIn, intLoop, 1) <> strChar Then
                StripChar = StripChar & Mid(strIn, intLoop, 1)
            End If
        Next intLoop

    End Function
    Friend Function StripChars(ByVal strIn As String, ByVal ParamArray asciiValues() As Integer) As String
        '*****************************************************************************************************
        'DESCRIPTION: Function takes a string and a list of unicode values to be removed from the string.
        'ASSUMPTIONS: A valid list of unicoe character values is sent to the function with the string
        'PARAMETERS: The string to be processed and the list of unicode values to be removed.
        '*****************************************************************************************************

        Dim strTemp As String
        strTemp = strIn
        Try
            ' Nothing or empty input returns an empty string before asciiValues is looked at; an
            ' empty asciiValues list leaves the loop unrun and the string unchanged.
            If (strIn Is Nothing OrElse strIn.Length = 0) Then
                Return ""
            Else
                ' Each value goes through ChrW, so 44 removes commas. A value ChrW rejects ends the
                ' loop through the Catch.
                For i As Integer = asciiValues.GetLowerBound(0) To asciiValues.GetUpperBound(0)
                    If strTemp.Contains(ChrW(asciiValues(i))) Then
                        strTemp = Replace(strTemp, ChrW(asciiValues(i)), "")
                    End If
                Next
            End If
        Catch ex As Exception
        End Try
        ' strTemp keeps each removal as it happens, so if the Catch swallows an error the
        ' characters stripped before it are still gone in the returned text.
        Return strTemp
    End Function

    '------------------------------------------------------------------------------------------------------
    Friend Sub StatusBarSetMSG(ByRef sbr As System.Windows.Forms.ToolStripStatusLabel, ByVal msgin As String)
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------
        Try
            ' Tag receives the same message as Text so StatusBarGetOption can still read it after
            ' Text is blanked. Any exception, for example from a label that is Nothing, goes to
            ' Debugger.Break instead of to the caller.
            sbr.Text = msgin
            sbr.Tag = msgin
        Catch ex As Exception
            System.Diagnostics.Debugger.Break()
        End Try

    End Sub
    '------------------------------------------------------------------------------------------------------

    Friend Sub StatusBarSetUserSec(ByRef sbrStatusBar As System.Windows.Forms.ToolStripStatusLabel, ByRef StrMsgIn As String)
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------
        sbrStatusBar.Text = StrMsgIn
        ' Does the same work as StatusBarSetMSG but has no Try, so an error here reaches the
        ' caller.
        sbrStatusBar.Tag = StrMsgIn
    End Sub
    '------------------------------------------------------------------------------------------------------

    Friend Sub StatusBarClearMsg(ByRef sbrStatusBar As System.Windows.Forms.ToolStripStatusLabel)
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------

        sbrStatusBar.Text = ""
        ' Clearing Tag along with Text means StatusBarGetOption afterwards returns an empty string
        ' rather than the old message.
        sbrStatusBar.Tag = ""
    End Sub

    '------------------------------------------------------------------------------------------------------

    Friend Sub StatusBarClearUserSec(ByRef sbrStatusBar As System.Windows.Forms.ToolStripStatusLabel)
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------

        sbrStatusBar.Text = ""
        ' Has the same body as StatusBarClearMsg; both Text and Tag are emptied.
        sbrStatusBar.Tag = ""
    End Sub
    '------------------------------------------------------------------------------------------------------
    Friend Function StatusBarGetOption(ByRef sbrStatusBar As System.Windows.Forms.ToolStripStatusLabel) As String
        '------------------------------------------------------------------------------------------------------
        'VERSION 2.44
        '------------------------------------------------------------------------------------------------------
        If BlankStringValue(sbrStatusBar.Text) Then
            ' Text is returned unless BlankStringValue finds it blank; in that case the message
            ' saved in Tag by the setters is returned instead.
            StatusBarGetOption = CStr(sbrStatusBar.Tag)
        Else
            StatusBarGetOption = sbrStatusBar.Text
        End If

    End Function
    Friend Function BlankStringValue(ByVal strValue As String) As Boolean
        '-----------------------------------------------------------------------------
        'Returns: Boolean - True when the value is blank
        '**************************************************************************************
        BlankStringValue = False
        ' Only trailing spaces are trimmed before measuring, so "   " is blank and " x" is not;
        ' Nothing also counts as blank.
        If Len(RTrim(strValue)) < 1 Then
            BlankStringValue = True
        End If


    End Function

    '------------------------------------------------------------------------------------------------------
    Public Function ValidateAccount(ByRef sbin As System.Windows.Forms.ToolStripStatusLabel,
                                    ByVal strCurDist As String, ByVal strCurYear As String, ByVal AcctClass As String,
                                    Optional ByVal PseudoMode As Boolean = False, Optional ByVal DisplayError As Boolean = True,
                                    Optional ByVal intLineNo As Integer = 0, Optional ByRef AcctStatusOUT As String = "") As Boolean

        ' Returns True only when all of these hold: the district-year is cached, the class passes
        ' the length check outside pseudo mode, the class is not blank, and the server accepts it.
        ' Each failure sets AcctStatusOUT and, when DisplayError is True, the status bar. No path
        ' leaves early, so every call reaches the end, where frmMain is enabled and the cursor
        ' reset.
        Dim objDist As TELTANORSystem.Databases.GLDSYS.DISTRICT
        Dim strError As String
        Dim strCidtype As String
        Dim strLineNo As String
        Dim strdistyear As String

        ValidateAccount = True
        strError = ""
        StatusBarClearMsg(sbin)

        ' The suffix is appended to most messages: intLineNo 4 gives "Account not open - See Line
        ' Number 4". Zero means no suffix, and the district-year message never carries it.
        If intLineNo <> 0 Then
            strLineNo = " - See Line Number " & intLineNo
        Else
            strLineNo = ""
        End If

        ' objDist starts as a new DISTRICT and is replaced by the cached entry when the key is
        ' found. CInt below throws if the district or year text is not numeric.
        objDist = New TELTANORSystem.Databases.GLDSYS.DISTRICT
        ' The key is district followed by year, each padded to two digits, e.g. "5" and "24" give
        ' "0524". The same key prefixes the class sent to the server.
        strdistyear = String.Format("{0:00}", CInt(strCurDist)) & String.Format("{0:00}", CInt(strCurYear))
        ' A missing key sets ValidateAccount False, which skips both the length check and the
        ' server call below.
        If dctDistrict.ContainsKey(strdistyear) Then
            objDist = CType(dctDistrict.Item(strdistyear), TELTANORSystem.Databases.GLDSYS.DISTRICT)
        Else
            AcctStatusOUT = "Account not on file: District Year error has occured"
            If DisplayError Then
                VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
            End If
            ValidateAccount = False
        End If

        ' Pseudo mode sends type "02" and skips the class length check; normal mode sends "01".
        If PseudoMode Then
            strCidtype = "02"
        Else
            strCidtype = "01"
        End If

        If Not PseudoMode AndAlso ValidateAccount Then
            ' The length must equal AcctclassLen exactly, so a class with too many characters also
            ' fails here.
            If Len(AcctClass) <> objDist.AcctclassLen Then
                AcctStatusOUT = "Account Class does not contain enough characters" & strLineNo
                If DisplayError Then
                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                End If
                ValidateAccount = False
            End If
        End If

        If ValidateAccount = True Then
            If Trim(AcctClass) <> "" Then
                booServerResponse = False
                If DisplayError Then
                    VELLADEX.modValidations.StatusBarSetMSG(sbin, "Validating Acct Class, Please Wait...")
                End If
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                ' The main form is disabled while the reply is awaited; the Enabled = True near
                ' the end runs on every path, including the failure paths.
                frmMain.Enabled = False
                ' Command 18/02 carries the district-year key followed by the class, so district
                ' 5, year 24 and class "ABC123" send "0524ABC123".
                _MySocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_MySocketProxy.TaskInfo, "18", "02", strCidtype, "Y", strdistyear & AcctClass))
                ' After a reply, booValidAcctClass decides success and intAcctStat picks the
                ' message; a False from ServerResponse is reported as a timeout.
                If ServerResponse(booServerResponse) Then
                    If Not booValidAcctClass Then
                        Select Case intAcctStat
                            Case -1
                                AcctStatusOUT = "Account not on file" & strLineNo
                                If DisplayError Then
                                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                                End If
                            Case -2
                                AcctStatusOUT = "Account not open" & strLineNo
                                If DisplayError Then
                                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                                End If
                            Case -3
                                AcctStatusOUT = "Pseudo-code not defined" & strLineNo
                                If DisplayError Then
                                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                                End If
                            Case -4
                                ' intFieldErr is lowered by one before it indexes the district's
                                ' field tables, so a value of 3 reads AcFieldId(2). The shared
                                ' variable itself stays lowered after this call.
                                intFieldErr -= 1
                                Dim intLen, intStart As Integer
                                Dim strCode As String
                                ' The field's display name comes from dctMFieldMaster when its
                                ' trimmed id is there; otherwise the raw id is shown.
                                If dctMFieldMaster.ContainsKey(Trim(objDist.AcFieldId(intFieldErr))) Then
                                    strError = CType(dctMFieldMaster.Item(Trim(objDist.AcFieldId(intFieldErr))), TELTANORSystem.Databases.GLDSYS.M_FIELD_MASTER).FieldName
                                Else
                                    strError = objDist.AcFieldId(intFieldErr)
                                End If
                                intLen = objDist.AcFieldLen(intFieldErr)
                                intStart = objDist.AcFieldStart(intFieldErr)
                                ' The offending code is cut out of AcctClass using that field's
                                ' start and length: start 3 and length 2 on "AB1234" give "12".
                                strCode = Mid(AcctClass, intStart, intLen)
                                AcctStatusOUT = "Account not on file: No such " & Trim(strError) & " (" & strCode & ") on file" & strLineNo
                                If DisplayError Then
                                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                                End If

                            Case -5
                                AcctStatusOUT = "Account not on file; " & Trim(strError) & " not mapped" & strLineNo
                                If DisplayError Then
                                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                                End If
                            Case -6
                                AcctStatusOUT = "Error getting ACCOUNT dataset" & strLineNo
                                If DisplayError Then
                                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                                End If
                            Case Else
                                AcctStatusOUT = "An unknown error has occured validating account err : " & intAcctStat & strLineNo
                                If DisplayError Then
                                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                                End If
                        End Select
                        ' Every rejected status, including unknown codes, makes the result False.
                        ValidateAccount = False
                    Else
                        ' A valid class clears the "Please Wait" text along with any earlier
                        ' message.
                        StatusBarClearMsg(sbin)
                    End If
                Else
                    AcctStatusOUT = "Server Timed Out - Unable to Validate Account Class ..." & strLineNo
                    If DisplayError Then
                        VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                    End If
                    ValidateAccount = False
                End If
            Else
                ' Reached when the class is only spaces; outside pseudo mode such a class has
                ' already passed the length check.
                AcctStatusOUT = "Account Class is blank" & strLineNo
                If DisplayError Then
                    VELLADEX.modValidations.StatusBarSetMSG(sbin, AcctStatusOUT)
                End If
                ValidateAccount = False
            End If
        End If

        frmMain.Enabled = True

        ' Set to Arrow on every path, even when validation failed before the wait cursor was
        ' shown.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Arrow

    End Function
    Public Function GetAccountByPseudo(ByRef strAccountIn As String, ByRef strDist As String) As String
        ' Returns the account found by the server from strRetAcct, "-1" when booValidAcctClass is
        ' False, or "-2" when ServerResponse returns False. Callers must test for those two
        ' strings before using the result as an account.
        Dim strReturn As String
        booServerResponse = False
        ' Command 18/03 builds its key from the user's year in TELTANORClass.UserYear rather than
        ' a year argument, so district "7" and year 24 give "0724" followed by the account.
        _MySocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_MySocketProxy.TaskInfo, "18", "03", "00", "Y", String.Format("{0:00}", CInt(strDist)) & String.Format("{0:00}", CInt(TELTANORSystem.TELTANORNetBase.TELTANORClass.UserYear)) & strAccountIn))
        If ServerResponse(booServerResponse) Then
            If booValidAcctClass Then
                strReturn = strRetAcct
            Else
                strReturn = "-1"
            End If
        Else
            strReturn = "-2"
        End If
        Return strReturn
    End Function
End Module
''' <summary>
''' Implements IServerStatus by raising a matching event for each progress notification, so a form
''' holding it WithEvents can show, update and close a progress display. NotifyClient has an empty
''' body and drops its message.
''' </summary>
Public Class MyServerStatusCallBack
    Implements TELTANORSystem.TELTANORNetBase.IServerStatus
    Public Event StartProgress(ByVal sender As Object)
    Public Event Progress(ByVal sender As Object, ByVal percentage As Integer, ByVal MSG As String)
    Public Event CloseProgress(ByVal sender As Object)
    Sub NotifyClient(ByVal sender As Object, ByVal Msg As String) Implements TELTANORSystem.TELTANORNetBase.IServerStatus.NotifyClient

    End Sub

    Sub NotifyCloseProgress(ByVal sender As Object) Implements TELTANORSystem.TELTANORNetBase.IServerStatus.NotifyCloseProgress
        RaiseEvent CloseProgress(sender)
    End Sub

    Sub NotifyStartProgress(ByVal sender As Object) Implements TELTANORSystem.TELTANORNetBase.IServerStatus.NotifyStartProgress
        RaiseEvent StartProgress(sender)
    End Sub

    Sub NotifyProgress(ByVal sender As Object, ByVal percentage As Integer, ByVal MSG As String) Implements TELTANORSystem.TELTANORNetBase.IServerStatus.NotifyProgress
        RaiseEvent Progress(sender, percentage, MSG)
    End Sub
End Class
