Imports Xunit
Imports TELTANORSystem.Databases.GLDSYS
Imports MH = TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.MessageHeaderNET

''' <summary>The rules of modValidations, Generic and modProcessCommand that the windows rest on.</summary>
Public Class RulesTests

    Public Sub New()
        CloseDialogs()
        ' frmMain_Load still waits on the server after the window shows; its last step sets __ARSCTLDiNo.
        WaitUntil(Function() Not String.IsNullOrEmpty(__ARSCTLDiNo))
    End Sub

    ''' <summary>
    ''' Builds a reply header for the GLD general task: cmd picks the handler, opt the operation and
    ''' status the outcome, while recs and size give the count and length of the fixed-size records
    ''' packed into the payload of list replies.
    ''' </summary>
    Private Shared Function Header(ByVal cmd As String, ByVal opt As String, ByVal status As String, Optional ByVal parm As String = "00", Optional ByVal recs As String = "", Optional ByVal size As String = "") As MH
        Return New MH With {.strTask_App = "GLD", .strTask_Module = "GLD", .strTask_Task = "GENERAL", .strCmd = cmd, .strOption = opt,
                            .strStatus = status, .strParm2_1 = parm, .strNum_Recs = recs, .strRec_Size = size}
    End Function

    ''' <summary>
    ''' Passes the header and payload to ProcessServerCommands as a server reply with no socket, so
    ''' each handler can be driven directly without a server round trip.
    ''' </summary>
    Private Shared Sub Feed(ByVal h As MH, ByVal info As String)
        ProcessServerCommands(Nothing, h, info, TELTANORSystem.TELTANORNetBase.TELTANORSocketProxy.ServerRequestStatus.Reply)
    End Sub

    <Fact>
    Public Sub CheckNumericAndMandatory_ReportTheFirstFailureAndReturnTrue()
        Dim sbr As New ToolStripStatusLabel
        ' booError is shared state that the checks can change, so it is saved here and put back in
        ' Finally for the tests that follow.
        Dim saved As Boolean = booError
        Try
            ' The checks return True on failure. "12a" is not a number, so the message names the
            ' field instead of a range.
            Assert.True(CheckNumeric(sbr, "12a", 0D, 0D, False, "Amount"))
            Assert.Equal("Invalid value for Amount", sbr.Text)
            ' 1000000000 is above the upper bound, and the message prints both bounds with group
            ' separators and two decimals.
            Assert.True(CheckNumeric(sbr, "1000000000", -999999999.99D, 999999999.99D, False, "Amount"))
            Assert.Equal("Amount value must be between -999,999,999.99 and 999,999,999.99", sbr.Text)
            ' With no field name given, "Field" is used; 0.5 is below the lower bound of 1.
            Assert.True(CheckNumeric(sbr, "0.5", 1D, 10D))
            Assert.Equal("Field value must be between 1.00 and 10.00", sbr.Text)
            ' The positive-only flag rejects -5 even though both bounds are zero, and the next
            ' check shows that zero bounds without the flag accept it.
            Assert.True(CheckNumeric(sbr, "-5", 0D, 0D, True, "Field"))
            Assert.Equal("Field value must be a postive number", sbr.Text)
            ' The label is cleared so the check after the passing calls shows they leave it
            ' untouched.
            sbr.Text = ""
            Assert.False(CheckNumeric(sbr, "-5", 0D, 0D, False))
            ' Group separators in the input are accepted.
            Assert.False(CheckNumeric(sbr, "1,234.50", -999999999.99D, 999999999.99D))
            Assert.False(CheckNumeric(sbr, "42", 0D, 0D, True))
            Assert.Equal("", sbr.Text)
            ' A value of spaces only counts as missing, and an empty custom message falls back to
            ' the default text.
            Assert.True(CheckMandatory(sbr, "   ", ""))
            Assert.Equal("This is a Required Field", sbr.Text)
            Assert.True(CheckMandatory(sbr, "", "Object is required"))
            Assert.Equal("Object is required", sbr.Text)
            sbr.Text = ""
            ' A value with spaces around it is not missing.
            Assert.False(CheckMandatory(sbr, " 7 ", ""))
            Assert.Equal("", sbr.Text)
        Finally
            booError = saved
        End Try
    End Sub

    <Fact>
    Public Sub ValidateAccount_AsksTheServerAndNamesEachFailure()
        App.Start()
        Dim sbr As New ToolStripStatusLabel
        ' run calls ValidateAccount on the UI thread for year "26" and the given district, with
        ' the account class, the pseudo-code flag, the display flag and the line number. It
        ' returns "OK" on success, otherwise the message written to out.
        Dim run = Function(cls As String, pseudo As Boolean, display As Boolean, line As Integer, dist As String) As String
                      Dim out As String = ""
                      Dim ok As Boolean = OnUi(Function() ValidateAccount(sbr, dist, "26", cls, pseudo, display, line, out))
                      Return If(ok, "OK", out)
                  End Function
        ' A known account passes and writes nothing to the status label.
        Assert.Equal("OK", run("1000001310000", False, True, 0, "05"))
        Assert.Equal("", sbr.Text)
        ' With the pseudo flag set, TUIT is looked up as a pseudo-code, not as an account class.
        Assert.Equal("OK", run("TUIT", True, True, 0, "05"))
        Assert.Equal("Account not open", run("1000001920000", False, True, 0, "05"))
        Assert.Equal("Account not open", sbr.Text)
        Assert.Equal("Account not on file", run("1000001310001", False, True, 0, "05"))
        ' A nonzero line number appends " - See Line Number n", and the message names the failing
        ' segment and its value, OBJECT and 1399.
        Assert.Equal("Account not on file: No such OBJECT (1399) on file - See Line Number 2", run("1000001399000", False, True, 2, "05"))
        Assert.Equal("Pseudo-code not defined", run("NOPE", True, True, 0, "05"))
        Assert.Equal("Account Class does not contain enough characters - See Line Number 3", run("10000013100", False, True, 3, "05"))
        ' District 99 has no year record, so the lookup fails with the district-year message.
        Assert.Equal("Account not on file: District Year error has occured", run("TUIT", True, True, 0, "99"))
        ' With display off the message is still returned, but the status label stays empty.
        Assert.Equal("Account Class is blank", run("             ", False, False, 0, "05"))
        Assert.Equal("", sbr.Text)
        ' After all these calls, passing and failing, the main window must still be enabled.
        Assert.True(OnUi(Function() App.Main.Enabled))
        ' A one-digit district is padded into the key.
        Assert.Equal("OK", run("1000001310000", False, True, 0, "5"))
        ' A segment id held with trailing spaces still finds its field name.
        Dim ids() As String = CType(dctDistrict("0526"), DISTRICT).AcFieldId
        Dim id As String = ids(2)
        Try
            ids(2) = id & " "
            ' Line number 0 leaves off the line suffix.
            Assert.Equal("Account not on file: No such OBJECT (1399) on file", run("1000001399000", False, True, 0, "05"))
        Finally
            ids(2) = id
        End Try
    End Sub

    <Fact>
    Public Sub ServerResponse_GivesUpWhenNoReplyComes()
        App.Start()
        ' ServerTimeoutSeconds is shared, so it is cut to one second for this test and restored
        ' afterwards.
        Dim saved As Integer = ServerTimeoutSeconds
        ' Nothing ever sets never to True, so only the timeout can end the wait.
        Dim never As Boolean = False
        Dim answer As Boolean = True
        Dim done As New Threading.ManualResetEventSlim
        Try
            ServerTimeoutSeconds = 1
            ' Posted rather than run through OnUi so the test thread stays free to time the call;
            ' done is signalled once ServerResponse returns.
            Post(Sub()
                     answer = ServerResponse(never)
                     done.Set()
                 End Sub)
            ' Twenty seconds is far above the one-second timeout, so a wait that never ends fails
            ' the test instead of hanging it.
            Assert.True(done.Wait(20000), "ServerResponse did not give up")
            Assert.False(answer)
        Finally
            ServerTimeoutSeconds = saved
        End Try
    End Sub

    <Fact>
    Public Sub GetAccountByPseudo_ReturnsThePrefixedAccountOrMinusOne()
        App.Start()
        ' The result is district, year and account class joined, "05" + "26" + "1000001310000";
        ' Trim drops the padding.
        Assert.Equal("05261000001310000", OnUi(Function() GetAccountByPseudo("TUIT", "05")).Trim)
        ' An unknown pseudo-code gives "-1" with no padding.
        Assert.Equal("-1", OnUi(Function() GetAccountByPseudo("NOPE", "05")))
        ' A one-digit district "5" is padded to "05" in the result.
        Assert.Equal("05261000001310000", OnUi(Function() GetAccountByPseudo("TUIT", "5")).Trim)
    End Sub

    <Fact>
    Public Sub ProcessCheckAccount_ReadsFixedPositionsAndAlwaysReleasesTheWait()
        App.Start()
        ' These globals are what the check-account handler writes, so they are saved and restored
        ' around the test.
        Dim saved = Tuple.Create(intFieldErr, intAcctStat, strRetAcct, booValidAcctClass, booServerResponse)
        OnUi(Sub()
                 Try
                     booServerResponse = False
                     ' The payload's first nine characters give the field error (3) and the next
                     ' eleven the account status (-4). The class is marked not valid here, and
                     ' booServerResponse turns True to release the waiting caller.
                     Feed(Header("18", "02", "03"), "000000003" & "-0000000004" & Space(46))
                     Assert.Equal(Tuple.Create(3, -4, False, True), Tuple.Create(intFieldErr, intAcctStat, booValidAcctClass, booServerResponse))
                     ' Leading spaces read as zero. Characters 21 to 66 (9 + 11 = 20 before them,
                     ' then 46) are the returned account, and text after them is ignored.
                     Feed(Header("18", "03", "03"), "        0" & "          0" & "05261000001310000".PadRight(46) & "TAIL")
                     Assert.Equal("05261000001310000".PadRight(46), strRetAcct)
                     Assert.True(booValidAcctClass)
                     ' Status 04 with an empty payload marks the class not valid and zeroes the
                     ' account status.
                     Feed(Header("18", "02", "04"), "")
                     Assert.False(booValidAcctClass)
                     Assert.Equal(0, intAcctStat)
                     booServerResponse = False
                     ' A payload too short to parse still sets booServerResponse, so a bad reply
                     ' does not leave the caller waiting.
                     Feed(Header("18", "02", "03"), "garbage")
                     Assert.True(booServerResponse)
                 Finally
                     intFieldErr = saved.Item1 : intAcctStat = saved.Item2 : strRetAcct = saved.Item3
                     booValidAcctClass = saved.Item4 : booServerResponse = saved.Item5
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub ProcessOdometer_KeepsTheLastRecordAndMapsStatuses()
        App.Start()
        ' odo builds one odometer record in its fixed-width form, with next number n.
        Dim odo = Function(n As Integer) New ODOMETER With {.Key = "0526AR", .NextNo = n}.AsString("MPE")
        Dim saved = Tuple.Create(objOdometer, booValidRecord, booServerResponse, strRetMsg)
        OnUi(Sub()
                 Try
                     booServerResponse = False
                     ' Two records of equal size arrive in one reply, and objOdometer ends up
                     ' holding the last one, 206.
                     Feed(Header("11", "04", "01", , "2", CStr(odo(1).Length)), odo(205) & odo(206))
                     Assert.Equal(206, objOdometer.NextNo)
                     Assert.True(booValidRecord And booServerResponse)
                     booServerResponse = False
                     ' Status 02 marks the record not valid and keeps the payload as the message.
                     Feed(Header("11", "04", "02"), "read failed")
                     Assert.Equal(Tuple.Create(False, True, "read failed"), Tuple.Create(booValidRecord, booServerResponse, strRetMsg))
                     ' With option 05, status 01 counts as valid, and status 03 as not valid with
                     ' the payload as the message.
                     Feed(Header("11", "05", "01"), "")
                     Assert.True(booValidRecord)
                     Feed(Header("11", "05", "03"), "empty")
                     Assert.Equal(Tuple.Create(False, "empty"), Tuple.Create(booValidRecord, strRetMsg))
                     booServerResponse = False
                     ' Option 07 gives the generic retrieval error message and leaves
                     ' booServerResponse False.
                     Feed(Header("11", "07", "01"), "")
                     Assert.Equal("An Error Occurred on the Server while retrieving ODOMETER", strRetMsg)
                     Assert.False(booServerResponse)
                 Finally
                     objOdometer = saved.Item1 : booValidRecord = saved.Item2 : booServerResponse = saved.Item3 : strRetMsg = saved.Item4
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub ProcessDARExpected_GathersChunksIntoTheTabsArrayAndMapsSingleReplies()
        App.Start()
        ' rec builds one expected-receipt record for district 05, year 26 and amount 1.5 with the
        ' given number.
        Dim rec = Function(no As String) New D_AR_EXPECTED With {.DiNo = "05", .YrNo = "26", .No = no, .Filler = "AR", .Amount = 1.5D}.AsString("MPE")
        Dim size As String = CStr(rec("000001").Length)
        Dim saved = Tuple.Create(arrDARExpected010, objDARExpected, booValidRecord, booServerResponse, strRetMsg)
        OnUi(Sub()
                 Try
                     ' For option 03, status 01 starts a list and clears the array that parm 01
                     ' selects, and each status 02 chunk appends its records. The second start
                     ' drops 000900, which leaves 000901 to 000903.
                     Feed(Header("53", "03", "01", "01"), "")
                     Feed(Header("53", "03", "02", "01", "1", size), rec("000900"))
                     Feed(Header("53", "03", "01", "01"), "")
                     Feed(Header("53", "03", "02", "01", "2", size), rec("000901") & rec("000902"))
                     Feed(Header("53", "03", "02", "01", "1", size), rec("000903"))
                     Assert.Equal({"000901", "000902", "000903"}, arrDARExpected010.Select(Function(r) r.No).ToArray())
                     Assert.Equal(1.5D, arrDARExpected010(2).Amount)
                     ' Option 01 with status 02 parses the payload into the single record.
                     Feed(Header("53", "01", "02"), rec("000904"))
                     Assert.Equal("000904", objDARExpected.No)
                     booServerResponse = False
                     ' With option 06, status 03 counts as valid and releases the wait, and the
                     ' message is trimmed on both ends.
                     Feed(Header("53", "06", "03"), "  Has activity  ")
                     Assert.Equal(Tuple.Create(True, True, "Has activity"), Tuple.Create(booValidRecord, booServerResponse, strRetMsg))
                     ' Status 04 marks the record not valid.
                     Feed(Header("53", "10", "04"), "Not deleted")
                     Assert.False(booValidRecord)
                 Finally
                     arrDARExpected010 = saved.Item1 : objDARExpected = saved.Item2 : booValidRecord = saved.Item3
                     booServerResponse = saved.Item4 : strRetMsg = saved.Item5
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub ProcessReceived_ClearsOnStartAndKeysEachChunksRecords()
        App.Start()
        ' xr and ar build received records of the two kinds that differ only in sequence number.
        Dim xr = Function(seq As Integer) New D_AR_RECEIVED With {.DiNo = "05", .YrNo = "26", .No = "000101", .SeqNo = seq}.AsString("MPE")
        Dim ar = Function(seq As Integer) New AR_RECEIVED With {.DiNo = "05", .YrNo = "26", .No = "000201", .SeqNo = seq}.AsString("MPE")
        Dim savedXr As New Dictionary(Of String, D_AR_RECEIVED)(dctDARReceived), savedAr As New Dictionary(Of String, AR_RECEIVED)(dctARReceived)
        Dim saved = Tuple.Create(booValidRecord, booServerResponse, strRetMsg)
        OnUi(Sub()
                 Try
                     ' The stale entry shows that status 01 clears the dictionary before chunks
                     ' arrive.
                     dctDARReceived("stale") = Nothing
                     Feed(Header("55", "01", "01"), "")
                     ' Records are keyed by running position across chunks, "0", "1" and "2", not
                     ' by their sequence numbers.
                     Feed(Header("55", "01", "02", , "2", CStr(xr(1).Length)), xr(1) & xr(2))
                     Feed(Header("55", "01", "02", , "1", CStr(xr(1).Length)), xr(3))
                     ' Status 03 ends the first list as valid, while status 04 ends the second
                     ' list as not valid.
                     Feed(Header("55", "01", "03"), "")
                     Assert.Equal({"0", "1", "2"}, dctDARReceived.Keys.ToArray())
                     Assert.True(booValidRecord)
                     Feed(Header("56", "01", "01"), "")
                     Feed(Header("56", "01", "02", , "2", CStr(ar(1).Length)), ar(1) & ar(2))
                     Feed(Header("56", "01", "02", , "1", CStr(ar(1).Length)), ar(3))
                     Feed(Header("56", "01", "04"), "")
                     Assert.Equal({"0", "1", "2"}, dctARReceived.Keys.ToArray())
                     ' The third record reads back unchanged in its fixed-width form.
                     Assert.Equal(ar(3), dctARReceived("2").AsString("MPE"))
                     Assert.False(booValidRecord)
                     booServerResponse = False
                     ' Only the outer spaces are trimmed, so the text inside, bar included, is
                     ' kept.
                     Feed(Header("55", "02", "03"), " Receipt added|rec ")
                     Assert.Equal(Tuple.Create(True, True, "Receipt added|rec"), Tuple.Create(booValidRecord, booServerResponse, strRetMsg))
                 Finally
                     ' The dictionaries are cleared and refilled from the copies taken at the
                     ' start, so the same dictionary objects get their earlier contents back.
                     dctDARReceived.Clear() : dctARReceived.Clear()
                     For Each kv In savedXr : dctDARReceived.Add(kv.Key, kv.Value) : Next
                     For Each kv In savedAr : dctARReceived.Add(kv.Key, kv.Value) : Next
                     booValidRecord = saved.Item1 : booServerResponse = saved.Item2 : strRetMsg = saved.Item3
                 End Try
             End Sub)
    End Sub

    <Fact>
    Public Sub SetupFormLocSize_ClampsTheSavedPlaceToTheScreen()
        App.Start()
        OnUi(Sub()
                 ' Expected bounds are worked out from the working area so the test holds on any
                 ' screen size.
                 Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                 Using f As New Form With {.StartPosition = FormStartPosition.Manual, .Location = New Point(area.Left + 10, area.Top + 10), .Size = New Size(200, 150)}
                     ' The saved place is "left,top,width,height". A spot above and left of the
                     ' area moves to its top-left corner and keeps its size.
                     SetupFormLocSize(f, (area.Left - 50) & "," & (area.Top - 40) & ",120,100", False)
                     Assert.Equal(New Rectangle(area.Left, area.Top, 120, 100), f.Bounds)
                     ' A width past the area is cut to the area width, and a bottom edge past the
                     ' area moves the form up: its top becomes Bottom - 100.
                     SetupFormLocSize(f, (area.Right - 50) & "," & (area.Bottom - 30) & "," & (area.Width + 500) & ",100", False)
                     Assert.Equal(New Rectangle(area.Left, area.Bottom - 100, area.Width, 100), f.Bounds)
                     ' With True the form keeps its current size, but its position is clamped
                     ' using the saved width of 300: Right - 60 + 300 overflows, so left becomes
                     ' Right - 300.
                     SetupFormLocSize(f, (area.Right - 60) & "," & (area.Top + 5) & ",300,90", True)
                     Assert.Equal(New Rectangle(area.Right - 300, area.Top + 5, area.Width, 100), f.Bounds)
                     Dim before As Rectangle = f.Bounds
                     ' Fewer than four values, or an empty string, leave the bounds unchanged.
                     SetupFormLocSize(f, "1,2,3", False)
                     SetupFormLocSize(f, "", False)
                     Assert.Equal(before, f.Bounds)
                 End Using
             End Sub)
    End Sub

    <Fact>
    Public Sub ProgramOptionAndCoValue_GiveTheValueOrMinusOne()
        App.Start()
        ' A known program gives its option string, which starts "NY", and an unknown one gives
        ' "-1".
        Assert.StartsWith("NY", GetProgramOption("05", "ARS010"))
        Assert.Equal("-1", GetProgramOption("05", "ARS999"))
        ' GetCoValue goes through the shared reply globals, so they are saved and restored.
        Dim saved = Tuple.Create(booValidRecord, strRetMsg, booServerResponse)
        Try
            Assert.Equal("0101", OnUi(Function() GetCoValue("05", "26", "CASH")))
            Assert.Equal("-1", OnUi(Function() GetCoValue("05", "26", "NOSUCH")))
        Finally
            booValidRecord = saved.Item1 : strRetMsg = saved.Item2 : booServerResponse = saved.Item3
        End Try
    End Sub

    <Fact>
    Public Sub CheckObject_FetchesTheDefinitionOrReturnsTheCode()
        App.Start()
        ' CheckObject writes the fetched definition into the shared objCAFieldDef, which is
        ' restored afterwards.
        Dim saved = objCAFieldDef
        Try
            Dim msg As String = Nothing
            Assert.True(OnUi(Function() CheckObject("1310", objDistrict, msg)))
            Assert.Equal("", msg)
            Assert.Equal("TUITION", objCAFieldDef.Name.Trim)
            Assert.Equal("RV", objCAFieldDef.GlType)
            ' An unknown code returns False and sends back the code itself as the message.
            Assert.False(OnUi(Function() CheckObject("9999", objDistrict, msg)))
            Assert.Equal("9999", msg)
            ' A blank code gets its own message, which quotes the input.
            Assert.False(OnUi(Function() CheckObject(" ", objDistrict, msg)))
            Assert.Equal("Unable to validate Object: ' '", msg)
        Finally
            objCAFieldDef = saved
        End Try
    End Sub

End Class
