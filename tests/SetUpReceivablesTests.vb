Imports System.ComponentModel
Imports System.IO
Imports System.Reflection
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.GLDSYS
Imports Xunit

''' <summary>The Set Up Receivables tab (ARS010) and frmArSetup, driven as a user drives them.</summary>
Public Class SetUpReceivablesTests

    ''' <summary>
    ''' The main window that every helper and test drives; each test instance takes it afresh from
    ''' App.Main, since xUnit builds a new instance for each test.
    ''' </summary>
    Private ReadOnly m As frmMain

    ''' <summary>
    ''' Each test starts from the same state: dialogs closed first so the clicks reach the main
    ''' window, then the first tab, then Inspect. Waiting for the option label to read "Inspect"
    ''' keeps a test from starting before the state switch has run.
    ''' </summary>
    Public Sub New()
        m = App.Main
        CloseDialogs()
        OnUi(Sub() m.SSTMain.SelectedIndex = 0)
        ClickTool(m.tsbInspect)
        WaitUntil(Function() m.tspOption.Text = "Inspect")
    End Sub

#Region "helpers"

    ''' <summary>Clear Selection, the filters given, Search; returns the status bar text.</summary>
    Private Function Search(Optional ByVal filters As Action = Nothing) As String
        ' Search goes Clear Selection, wait, filters, Search, wait, and then returns whatever the
        ' status bar holds. That text is an error message when the search is refused and may be
        ' empty when it succeeds.
        ClickTool(m.tsbClearSelection)
        ' Clear Selection runs as a command. Waiting until the from-date box shows its cleared
        ' value keeps the filters below from being written before the clear resets them.
        WaitUntil(Function() m.ARS010qdteFromDate.DateOnScreen = #12/31/1899#)
        OnUi(Sub()
                 If filters IsNot Nothing Then filters()
                 ' Both boxes are emptied so that the wait below cannot be met by text left over
                 ' from an earlier search.
                 m.tslStatus.Text = "" : m.ARS010qnbrEstablishedRecs.Text = ""
             End Sub)
        ClickTool(m.tsbSearch)
        ' A search ends in one of three ways: a refusal in the status bar, a record count (even
        ' "0"), or a single hit that opens frmArSetup. In the last case the form's presence alone
        ' ends the wait, whatever m.Enabled says.
        WaitUntil(Function() (m.Enabled AndAlso (m.tslStatus.Text <> "" OrElse m.ARS010qnbrEstablishedRecs.Text <> "")) OrElse OpenForm(Of frmArSetup)() IsNot Nothing)
        Return OnUi(Function() m.tslStatus.Text)
    End Function

    ''' <summary>
    ''' Returns the filter instead of applying it, so it can be handed to Search or called inside a
    ''' larger filter as Range(a, b)(). Search runs it on the UI thread inside OnUi.
    ''' </summary>
    Private Function Range(ByVal fromNo As String, ByVal toNo As String) As Action
        Return Sub()
                   m.ARS010qtxtFromRecNum.Text = fromNo : m.ARS010qtxtToRecNum.Text = toNo
               End Sub
    End Function

    ''' <summary>
    ''' Each row becomes the text of cells 0 and 1 joined, e.g. "XR" and "000101" give "XR000101",
    ''' the form in which the tests compare rows.
    ''' </summary>
    Private Function Rows() As List(Of String)
        Return OnUi(Function() m.ARS010qgrdSetUp.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(0).Value) & CStr(r.Cells(1).Value)).ToList)
    End Function

    ''' <summary>A single hit opens in frmArSetup: waits for that window and cancels it, as the user does.</summary>
    Private Sub CloseTheOneHit()
        ' Waits for the form to be hidden and for the main window to be enabled again, so the next
        ' click reaches the main window.
        Dim f As frmArSetup = WaitForForm(Of frmArSetup)()
        ClickTool(f.tsbCancel)
        WaitUntil(Function() Not f.Visible AndAlso m.Enabled)
    End Sub

    ''' <summary>
    ''' Needs the main window to be in a state where its Add tool responds; the form it returns is
    ''' still open.
    ''' </summary>
    Private Function OpenAdd() As frmArSetup
        ClickTool(m.tsbAdd)
        Return WaitForForm(Of frmArSetup)()
    End Function

    ''' <summary>Fills an add form with a valid AR receivable.</summary>
    Private Sub FillAr(ByVal f As frmArSetup, ByVal no As String, ByVal account As String, ByVal desc As String)
        ' An empty number becomes "*NEW*" so that the form numbers the record. All the other
        ' values pass the save checks; Add_ChecksRefuseBadEntriesWithTheirMessages breaks them one
        ' at a time, for example moving the date to #6/30/2026#, which is refused as outside the
        ' fiscal year.
        OnUi(Sub()
                 f.rdoTypeAccrual.Checked = True
                 f.qtxtRecNum.Text = If(no = "", "*NEW*", no)
                 f.qdtedate.Value = #12/1/2026#
                 f.qActAccount.ClipText = account
                 f.qmnyAmount.Text = "250.00"
                 f.qtxtDesc.Text = desc
                 f.qtxtReference.Text = "8800"
                 f.qtxtRcvObject.Text = "0153"
             End Sub)
    End Sub

    ''' <summary>Clicks a save button and returns the first message that is not a "please wait".</summary>
    Private Function Save(ByVal f As frmArSetup, ByVal tool As ToolStripItem) As String
        ' The status is blanked so that the wait can only be met by a message from this click.
        ' Messages ending "Please Wait..." are progress text and are skipped.
        OnUi(Sub() f.tslStatus.Text = "")
        ClickTool(tool)
        WaitUntil(Function() f.tslStatus.Text <> "" AndAlso Not f.tslStatus.Text.EndsWith("Please Wait..."))
        Return OnUi(Function() f.tslStatus.Text)
    End Function

    ''' <summary>Waits until the window's command (its cmdCentral) has run to its end.</summary>
    Private Sub WaitForCommand(ByVal f As frmArSetup)
        ' The flag is found by the end of its field name, not its full name. First throws if the
        ' form has no such field. WaitUntil then polls the value from the test thread until the
        ' command has finished.
        Dim busy As FieldInfo = GetType(frmArSetup).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic).First(Function(x) x.Name.EndsWith("$blnIsCommandRunning"))
        WaitUntil(Function() Not CBool(busy.GetValue(f)))
    End Sub

    ''' <summary>
    ''' Returns the first stored line whose start is the fixed prefix, then the number, then the
    ''' type, e.g. Stored("AR", "000881") matches a line starting "0526000881AR". It returns Nothing
    ''' when none matches, which AddAr's NotNull check relies on.
    ''' </summary>
    Private Function Stored(ByVal type As String, ByVal no As String) As String
        Return File.ReadAllLines(Path.Combine(App.Server.WorkDir, "D_AR_EXPECTED.txt")).FirstOrDefault(Function(l) l.StartsWith("0526" & no & type))
    End Function

    Private Function Balance(ByVal account As String) As Decimal
        ' The row is chosen by its leading fields, and its sixth pipe-separated field (index 5) is
        ' read as the balance. First throws when the account has no row.
        Dim row As String = File.ReadAllLines(Path.Combine(App.Server.WorkDir, "accounts.txt")).First(Function(l) l.StartsWith("05|26|" & account & "|"))
        Return CDec(row.Split("|"c)(5))
    End Function

    ''' <summary>
    ''' Calls a non-public instance handler such as OnLostFocus whose single parameter type is
    ''' exactly the runtime type of args. This fires an event's handling directly without moving
    ''' focus or clicking. If no method matches, info is Nothing and Invoke throws.
    ''' </summary>
    Private Shared Sub Raise(ByVal target As Object, ByVal method As String, ByVal args As Object)
        Dim info As MethodInfo = target.GetType().GetMethod(method, BindingFlags.Instance Or BindingFlags.NonPublic, Nothing, {args.GetType()}, Nothing)
        info.Invoke(target, {args})
    End Sub

#End Region

    <Fact>
    Public Sub Search_FiltersFillTheGridWithCountAndTotal()
        ' XR000101 and XR000102 together give a count of 2 and the total below.
        Search(Range("000101", "000102"))
        Assert.Equal({"XR000101", "XR000102"}, Rows())
        Assert.Equal("2", OnUi(Function() m.ARS010qnbrEstablishedRecs.Text))
        Assert.Equal("173,250.00", OnUi(Function() m.ARS010qmnyTotal.Text))
        Search(Sub()
                   ' With these type boxes unchecked, the wider range brings in 000103 and 000104,
                   ' but 000102 drops out.
                   m.ARS010chkTypeAR.Checked = False : m.ARS010chkViaReserve.Checked = False
                   Range("000101", "000104")()
               End Sub)
        Assert.Equal({"XR000101", "XR000103", "XR000104"}, Rows())
        ' An audit-ID bound is the first characters of the ID (the boxes hold four).
        Search(Sub()
                   ' "ARCL" as both bounds still matches both records, because each bound is
                   ' compared against only the leading characters of the audit ID.
                   m.ARS010qtxtFromAuditId.Text = "ARCL" : m.ARS010qtxtToAuditId.Text = "ARCL"
                   Range("000101", "000102")()
               End Sub)
        Assert.Equal({"XR000101", "XR000102"}, Rows())
        ' A search that finds nothing leaves no count or total of the one before.
        Search(Range("000990", "000999"))
        Assert.Empty(Rows())
        Assert.Equal("0 0.00", OnUi(Function() m.ARS010qnbrEstablishedRecs.Text & " " & m.ARS010qmnyTotal.Text))
        ' A record whose object is not a number is reported, not dropped in silence.
        Search(Range("000101", "000102"))
        ' Index 1 is the second loaded record. Reloading with its object corrupted stops at that
        ' record, so only the row before it stays in the grid.
        OnUi(Sub()
                 m.tslStatus.Text = ""
                 arrDARExpected010(1).GlOb = "ABC"
                 m.LoadARSetUpGrid()
             End Sub)
        Assert.StartsWith("Error loading the grid: ", OnUi(Function() m.tslStatus.Text))
        Assert.Equal({"XR000101"}, Rows())
    End Sub

    <Fact>
    Public Sub Search_RefusesNoTypeAndBadNumberRanges()
        ' Search returns the status text, so each refusal is compared word for word.
        Assert.Equal("At least one type must be selected", Search(Sub()
                                                                        m.ARS010chkTypeAR.Checked = False : m.ARS010chkTypeXR.Checked = False
                                                                    End Sub))
        Assert.Equal("'To' number cannot be less than 'From' number", Search(Range("000102", "000101")))
        Assert.Equal("'From' number must be entered if 'To' number is entered", Search(Range("", "000101")))
        Assert.Equal("Invalid Rcv Object", Search(Sub() m.ARS010qtxtRcvObject.Text = "AB"))
        ' From alone searches that one number.
        Search(Range("000102", ""))
        Assert.Equal({"XR000102"}, Rows())
        CloseTheOneHit()
        ' An amount box takes one decimal point.
        OnUi(Sub() m.ARS010qmnyFromAmount.Text = "")
        ' The keys go through the box's own key handling, which ignores the second point, so
        ' "1.2.3" ends as "1.23".
        TypeText(m.ARS010qmnyFromAmount, "1.2.3")
        Assert.Equal("1.23", OnUi(Function() m.ARS010qmnyFromAmount.Text))
    End Sub

    <Fact>
    Public Sub Search_OneHitOpensItInTheTabsState()
        ' The same number opens in whatever state the tab is in: read-only in Inspect, editable in
        ' Change.
        Search(Range("000201", "000201"))
        Dim f As frmArSetup = WaitForForm(Of frmArSetup)()
        Assert.Equal("000201 Inspect", OnUi(Function() f.qtxtRecNum.Text & " " & f.tslOption.Text))
        Assert.False(OnUi(Function() f.qtxtDesc.Enabled OrElse f.tsbSaveandExit.Enabled))
        CloseDialogs()
        ClickTool(m.tsbChange)
        WaitUntil(Function() m.tspOption.Text = "Change")
        Search(Range("000201", "000201"))
        f = WaitForForm(Of frmArSetup)()
        Assert.Equal("000201 Change", OnUi(Function() f.qtxtRecNum.Text & " " & f.tslOption.Text))
    End Sub

    <Fact>
    Public Sub QuickChange_OpensTheReceivableByNumber()
        For Each type As String In {"AR", "XR"}
            CloseDialogs()
            OnUi(Sub()
                     ' The radio buttons pick the type, and the number is typed short. The
                     ' expected result shows it padded to six digits, so "202" opens 000202.
                     m.optQuickAR01.Checked = type = "AR" : m.optQuickXR01.Checked = type = "XR"
                     m.qtbQuickARS01.Text = If(type = "AR", "202", "102")
                 End Sub)
            ' Post queues the click without waiting for it, so the test can go on to wait for the
            ' form while the click is still running.
            Post(Sub() m.btnQuickARS01.PerformClick())
            Dim f As frmArSetup = WaitForForm(Of frmArSetup)()
            Assert.Equal(If(type = "AR", "000202", "000102"), OnUi(Function() f.qtxtRecNum.Text))
            Assert.Equal(type = "XR", OnUi(Function() f.rdoTypeXR.Checked))
        Next
    End Sub

    <Fact>
    Public Sub Add_XrTakesTheNextFreeNumberPostsTheBalanceAndJoinsTheGrid()
        ' The balance is read before the add so that the change made by posting the 100.00 can be
        ' checked exactly.
        Dim before As Decimal = Balance("1000001510000")
        Dim f As frmArSetup = OpenAdd()
        OnUi(Sub()
                 f.rdoTypeXR.Checked = True
                 f.chkRevenue.Checked = True
                 f.qdtedate.Value = #12/2/2026#
                 f.qActAccount.ClipText = "1000001510000"
                 f.qmnyAmount.Text = "100.00"
                 f.qtxtDesc.Text = "T8 XR AUTO"
             End Sub)
        Assert.Equal("*NEW*", OnUi(Function() f.qtxtRecNum.Text))
        ClickTool(f.tsbSaveandExit)
        WaitUntil(Function() Not f.Visible AndAlso m.Enabled)
        Dim stored As String = File.ReadAllLines(Path.Combine(App.Server.WorkDir, "D_AR_EXPECTED.txt")).Single(Function(l) l.Contains("T8 XR AUTO"))
        ' The stored line is found by its unique description. Its number is the six characters
        ' after the four-character prefix. It must be at least 105, and the counter must then hold
        ' the next one, e.g. 105 leaves 106.
        Dim no As String = stored.Substring(4, 6)
        Assert.True(CInt(no) >= 105)
        Assert.Contains("05|26|AS|" & (CInt(no) + 1), File.ReadAllText(Path.Combine(App.Server.WorkDir, "odometers.txt")))
        Assert.Contains("XR" & no, Rows())
        Assert.Equal(before - 100D, Balance("1000001510000"))
    End Sub

    <Fact>
    Public Sub Add_FirstCancelClosesTheNewEntry()
        Dim f As frmArSetup = OpenAdd()
        Assert.Equal("*NEW*", OnUi(Function() f.qtxtRecNum.Text))
        ClickTool(f.tsbCancel)
        WaitUntil(Function() Not f.Visible, 10)
    End Sub

    <Fact>
    Public Sub Add_ArManualNumberSaveAndStayLeavesTheFormReady()
        ' FillAr's amount is 250.00, so after the save the account's balance must be exactly 250
        ' lower.
        Dim before As Decimal = Balance("1000001910001")
        Dim f As frmArSetup = OpenAdd()
        FillAr(f, "881", "1000001910001", "T8 AR MANUAL")
        ' Save and Stay reports the add, keeps the form open, and resets it to a fresh *NEW* entry
        ' with an empty description, while the grid gains the row.
        Assert.Equal("AR 000881 added", Save(f, f.tsbSaveandStay))
        WaitUntil(Function() m.Enabled AndAlso Rows().Contains("AR000881"))
        Assert.True(OnUi(Function() f.Visible))
        Assert.Equal("*NEW*", OnUi(Function() f.qtxtRecNum.Text))
        Assert.Equal("", OnUi(Function() f.qtxtDesc.Text))
        Assert.Contains("T8 AR MANUAL", Stored("AR", "000881"))
        Assert.Equal(before - 250D, Balance("1000001910001"))
    End Sub

    <Fact>
    Public Sub Add_ChecksRefuseBadEntriesWithTheirMessages()
        Dim f As frmArSetup = OpenAdd()
        ' Each check refills the whole form first, so exactly one field is wrong per save. Focus
        ' is moved to the description before saving, so the changed field has been left by then.
        Dim check As Action(Of Action, String) = Sub(change, expected)
                                                      FillAr(f, "", "1000001910001", "T8 REFUSED")
                                                      OnUi(change)
                                                      OnUi(Function() f.qtxtDesc.Focus())
                                                      Assert.Equal(expected, Save(f, f.tsbSaveandStay))
                                                  End Sub
        check(Sub() f.qdtedate.Value = #6/30/2026#, "Date needs to be within the fiscal year")
        check(Sub() f.qActAccount.ClipText = "1000001510001", "Account not on file")
        check(Sub() f.qActAccount.ClipText = "1000000901000", "Cannot be a Cash or Control Object")
        ' A pseudo code is refused the same way as an account number when it resolves to a cash or
        ' control object.
        check(Sub()
                  f.qActAccount.PseudoMode = True : f.qActAccount.Text = "CASH"
              End Sub, "Cannot be a Cash or Control Object")
        check(Sub() f.qmnyAmount.Text = "12x", "Invalid value for Field")
        check(Sub() f.qmnyAmount.Text = "1000000000", "Field value must be between -999,999,999.99 and 999,999,999.99")
        check(Sub() f.qtxtReference.Text = "AB1", "Invalid value for Field")
        ' "201" is taken as the existing 000201.
        check(Sub() f.qtxtRecNum.Text = "201", "This record already exists")
        check(Sub() f.qtxtRcvObject.Text = "0901", "Cannot be a Cash or Control Object")
        ' Leaving an object that is not a number keeps the text for the checks.
        OnUi(Sub()
                 ' OnLostFocus is raised directly, without moving focus. The text must survive it,
                 ' and is then reset to a valid object.
                 f.qtxtRcvObject.Text = "AB"
                 Raise(f.qtxtRcvObject, "OnLostFocus", EventArgs.Empty)
             End Sub)
        Assert.Equal("AB", OnUi(Function() f.qtxtRcvObject.Text))
        OnUi(Sub() f.qtxtRcvObject.Text = "0153")
        ' None of the refused saves wrote anything, so the shared description never reaches the
        ' file.
        Assert.DoesNotContain("T8 REFUSED", File.ReadAllText(Path.Combine(App.Server.WorkDir, "D_AR_EXPECTED.txt")))
    End Sub

    <Fact>
    Public Sub Add_WhenNoNumberCanBeTaken_SaveAndExitSaysSoAndKeepsTheEntry()
        Dim f As frmArSetup = OpenAdd()
        FillAr(f, "", "1000001910001", "T8 NO NUMBER")
        ' Auto-numbering turned off after the form took *NEW*.
        Dim saved As IMasterfileRetriever = dctProgramOption("05ARS010")
        Dim off As PROGRAM_OPTION = CType(saved, PROGRAM_OPTION)
        off.Data = "NN" & off.Data.Substring(2)
        Try
            dctProgramOption("05ARS010") = off
            Assert.Equal("Error occurred attemping to create Odometer", Save(f, f.tsbSaveandExit))
            ' The option is only restored once the form's command has ended, so the command cannot
            ' read the restored option while it is still running.
            WaitForCommand(f)
        Finally
            dctProgramOption("05ARS010") = saved
        End Try
        ' After the failure the entry stays on screen, still marked *NEW*, and nothing was stored.
        Assert.True(OnUi(Function() f.Visible))
        Assert.Equal("*NEW*", OnUi(Function() f.qtxtRecNum.Text))
        Assert.DoesNotContain("T8 NO NUMBER", File.ReadAllText(Path.Combine(App.Server.WorkDir, "D_AR_EXPECTED.txt")))
    End Sub

    ''' <summary>
    ''' Makes a fresh AR receivable through Save and Exit and checks that it was stored. Change and
    ''' delete tests work on these records rather than on the numbered fixtures the other tests
    ''' read.
    ''' </summary>
    Private Sub AddAr(ByVal no As String, ByVal desc As String)
        Dim f As frmArSetup = OpenAdd()
        FillAr(f, no, "1000001910001", desc)
        ClickTool(f.tsbSaveandExit)
        WaitUntil(Function() Not f.Visible AndAlso m.Enabled)
        Assert.NotNull(Stored("AR", no))
    End Sub

    ''' <summary>
    ''' Switches the main window to Change and waits for the switch to show before the next step.
    ''' </summary>
    Private Sub ChangeState()
        ClickTool(m.tsbChange)
        WaitUntil(Function() m.tspOption.Text = "Change")
    End Sub

    <Fact>
    Public Sub Change_ActivityLeavesOnlyTheDescriptionOthersSaveToTheGrid()
        ' XR000101 has activity, so only its description can be edited. The new 000882 has none,
        ' so its amount change is saved too, and the grid row shows both changes without a new
        ' search.
        ChangeState()
        Search(Range("000101", "000101"))
        Dim f As frmArSetup = WaitForForm(Of frmArSetup)()
        Assert.Equal("Receivable has activity.  Can only change desc. ", OnUi(Function() f.tslStatus.Text))
        Assert.False(OnUi(Function() f.qmnyAmount.Enabled OrElse f.qActAccount.Enabled OrElse f.qtxtReference.Enabled))
        Assert.True(OnUi(Function() f.qtxtDesc.Enabled))
        CloseDialogs()
        AddAr("000882", "T8 AR TO CHANGE")
        Search(Range("000882", "000882"))
        f = WaitForForm(Of frmArSetup)()
        OnUi(Sub()
                 f.qtxtDesc.Text = "T8 AR CHANGED" : f.qmnyAmount.Text = "300.00"
             End Sub)
        ClickTool(f.tsbSaveandExit)
        WaitUntil(Function() Not f.Visible AndAlso m.Enabled)
        Assert.Equal("T8 AR CHANGED", OnUi(Function() CStr(m.ARS010qgrdSetUp.Rows(0).Cells("Description").Value)))
        Assert.Equal(300D, OnUi(Function() CDec(m.ARS010qgrdSetUp.Rows(0).Cells("Amount").Value)))
        Assert.Contains("T8 AR CHANGED", Stored("AR", "000882"))
    End Sub

    <Fact>
    Public Sub Change_PrevAndNextMoveThroughTheGridRowsAndWrapAround()
        ChangeState()
        Search(Range("000101", "000103"))
        Assert.Equal({"XR000101", "XR000102", "XR000103"}, Rows())
        ' Cell (column 1, row 1) is in the second row, so the double-click opens 000102.
        Post(Sub() Raise(m.ARS010qgrdSetUp, "OnCellDoubleClick", New DataGridViewCellEventArgs(1, 1)))
        Dim f As frmArSetup = WaitForForm(Of frmArSetup)()
        ' The object label is blanked before each step and waited on, so a match proves the form
        ' finished loading the new record rather than only its number.
        WaitUntil(Function() f.qtxtRecNum.Text = "000102" AndAlso f.lblRcvObject.Text <> "")
        ' From 000102, Next gives 000103, Next wraps to 000101, and Prev wraps back to 000103.
        ' Each time the grid's current row must follow the form.
        For Each [step] As String() In {({"Next", "000103"}), ({"Next", "000101"}), ({"Prev", "000103"})}
            OnUi(Sub() f.lblRcvObject.Text = "")
            ClickTool(If([step](0) = "Next", f.tsbNext, f.tsbPrev))
            WaitUntil(Function() f.qtxtRecNum.Text = [step](1) AndAlso f.lblRcvObject.Text <> "")
            Assert.Equal("XR" & [step](1), OnUi(Function() CStr(m.ARS010qgrdSetUp.CurrentRow.Cells(0).Value) & CStr(m.ARS010qgrdSetUp.CurrentRow.Cells(1).Value)))
        Next
    End Sub

    <Fact>
    Public Sub Delete_AfterConfirmationMarksItOnTheServerAndDropsTheRow()
        ' The delete keeps the record's line on the server with "DELETED " before its description
        ' and drops the row from the grid.
        AddAr("000883", "T8 AR TO DELETE")
        Search(Range("000883", "000883"))
        CloseTheOneHit()
        ClickTool(m.tsbDelete)
        Assert.Equal("Delete AR 000883?", AnswerMessage(DialogResult.Yes))
        WaitUntil(Function() m.tslStatus.Text = "AR 000883 deleted")
        Assert.Empty(Rows())
        Assert.Contains("DELETED T8 AR TO DELETE", Stored("AR", "000883"))
    End Sub

    <Fact>
    Public Sub Delete_RefusedWithActivityWhenDeletedOrNotConfirmed()
        ' Each single hit opens in Inspect first; the user closes it and clicks Delete.
        Search(Range("000101", "000101"))
        ' 000101 has activity, so Delete is refused after the confirmation is answered.
        CloseTheOneHit()
        ClickTool(m.tsbDelete)
        AnswerMessage(DialogResult.Yes)
        WaitUntil(Function() m.tslStatus.Text = "Receivable has activity.  Cannot delete.")
        ' For 000104 the refusal comes without a confirmation, so no message is answered here.
        Search(Range("000104", "000104"))
        CloseTheOneHit()
        ClickTool(m.tsbDelete)
        WaitUntil(Function() m.tslStatus.Text = "Payable has been already deleted!")
        Search(Range("000201", "000201"))
        CloseTheOneHit()
        ClickTool(m.tsbDelete)
        ' Answering No leaves both the row and the stored line untouched.
        AnswerMessage(DialogResult.No)
        Assert.Equal({"AR000201"}, Rows())
        Assert.DoesNotContain("DELETED", Stored("AR", "000201"))
        Assert.DoesNotContain("DELETED", Stored("XR", "000101"))
    End Sub

    ''' <summary>
    ''' The grid tool writes whichever tab is selected. The message gives the file path, and the
    ''' file has one header line plus one line per grid row.
    ''' </summary>
    Private Function OutputGrid(ByVal grid As DataGridView) As String()
        ClickTool(m.tsbGridOutput)
        Dim path As String = AnswerMessage().Replace("The grid was written to ", "")
        Dim lines() As String = File.ReadAllLines(path)
        Assert.Equal(OnUi(Function() grid.RowCount) + 1, lines.Length)
        Return lines
    End Function

    <Fact>
    Public Sub GridOutput_WritesBothGridsAsCsv()
        Search(Range("000101", "000102"))
        ' Line index 2 is the second data row after the header.
        Assert.StartsWith("XR,000102,", OutputGrid(m.ARS010qgrdSetUp)(2))
        OnUi(Sub() m.SSTMain.SelectedIndex = 1)
        ClickTool(m.tsbClearSelection)
        ' The second tab's search follows the same clear, wait and blank steps as Search, but with
        ' its own boxes.
        WaitUntil(Function() m.ARS020qdteFromDate.DateOnScreen = #12/31/1899#)
        OnUi(Sub() m.ARS020qnbrEstablishedRecs.Text = "")
        ClickTool(m.tsbSearch)
        WaitUntil(Function() m.Enabled AndAlso m.ARS020qnbrEstablishedRecs.Text <> "")
        Assert.True(OutputGrid(m.ARS020qgrdPostRecs).Length > 2)
    End Sub

    <Fact>
    Public Sub PrintScreen_SavesAnImageOfEachWindow()
        ' A window counts as printed only when a name_*.png file shows more than one colour, so a
        ' blank capture does not pass.
        Dim printed = Function(name As String) Directory.Exists(Path.Combine(App.Server.WorkDir, "print")) AndAlso
                          Directory.GetFiles(Path.Combine(App.Server.WorkDir, "print"), name & "_*.png").Any(AddressOf ShowsMoreThanOneColour)
        ClickTool(m.tsbPrintScreen)
        WaitUntil(Function() printed("frmMain"))
        Dim f As frmArSetup = OpenAdd()
        ClickTool(f.tsbPrintScreen)
        WaitUntil(Function() printed("frmArSetup"))
        CloseDialogs()
        Post(Sub() m.mnuSettings.PerformClick())
        Dim s As frmSettings1 = WaitForForm(Of frmSettings1)()
        ClickTool(s.tsbPrintScreen)
        WaitUntil(Function() printed("frmSettings1"))
    End Sub

    <Fact>
    Public Sub PrintScreen_AFailedPrintLeavesEachWindowsCommandsWorking()
        ' The print folder is set under the path of the assembly's file, where no folder can be
        ' made. Finally restores the setting for the other tests.
        Dim saved As String = TELTANORGlobal.CmdLineDictionary("PRINTDIR")
        Try
            ' No printer to be had: the print folder cannot be made under a file. Each window's next
            ' command must still run.
            TELTANORGlobal.CmdLineDictionary("PRINTDIR") = Path.Combine(GetType(ServerProcess).Assembly.Location, "print")
            ' The test passes only if the command clicked after each failed print still runs and
            ' ends in the state the test waits for.
            ClickTool(m.tsbPrintScreen)
            ClickTool(m.tsbChange)
            WaitUntil(Function() m.tspOption.Text = "Change")
            Dim f As frmArSetup = OpenAdd()
            ClickTool(f.tsbPrintScreen)
            ClickTool(f.tsbCancel)
            WaitUntil(Function() Not f.Visible)
            Post(Sub() m.mnuSettings.PerformClick())
            Dim s As frmSettings1 = WaitForForm(Of frmSettings1)()
            ClickTool(s.tsbPrintScreen)
            ClickTool(s.tsbCancel)
            WaitUntil(Function() Not s.Visible)
        Finally
            TELTANORGlobal.CmdLineDictionary("PRINTDIR") = saved
        End Try
    End Sub

    <Fact>
    Public Sub ProgressRuns_LeaveEachWindowOneStartHandlerAndNoOther()
        ' Counts the handlers on one callback event, read from its delegate field (found as name &
        ' "Event"), whose target is the given window. An event with no handlers counts 0.
        Dim count = Function(name As String, target As Form) As Integer
                        Dim handlers = CType(GetType(MyServerStatusCallBack).GetField(name & "Event", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(EntryPoint._SSCB), [Delegate])
                        Return If(handlers Is Nothing, 0, handlers.GetInvocationList().Count(Function(h) h.Target Is target))
                    End Function
        ' Two full progress runs. Afterwards each window must hold exactly one StartProgress
        ' handler and no Progress or CloseProgress handler, so the handlers a run adds are removed
        ' at its end and the start handler is not added twice.
        Dim twoRuns = Sub(target As Form)
                          For run As Integer = 1 To 2
                              OnUi(Sub()
                                       EntryPoint._SSCB.NotifyStartProgress(Nothing)
                                       EntryPoint._SSCB.NotifyProgress(Nothing, 10, "")
                                       EntryPoint._SSCB.NotifyProgress(Nothing, 20, "")
                                       EntryPoint._SSCB.NotifyCloseProgress(Nothing)
                                   End Sub)
                          Next
                          Assert.Equal({1, 0, 0}, {"StartProgress", "Progress", "CloseProgress"}.Select(Function(n) OnUi(Function() count(n, target))).ToArray())
                      End Sub
        twoRuns(OpenAdd())
        CloseDialogs()
        Post(Sub() m.mnuSettings.PerformClick())
        twoRuns(WaitForForm(Of frmSettings1)())
        CloseDialogs()
    End Sub

    <Fact>
    Public Sub PseudoCode_F3ThenACodeBecomesTheAccountInEachField()
        Dim f As frmArSetup = OpenAdd()
        ' The two main-window fields report to the main status bar; the add form's field reports
        ' to its own.
        For Each pair In {Tuple.Create(m.ARS010qactAccount, m.tslStatus), Tuple.Create(m.ARS020qactAccount, m.tslStatus), Tuple.Create(f.qActAccount, f.tslStatus)}
            Dim field As TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl = pair.Item1
            Dim enter = Sub(code As String)
                            PressKey(field, Keys.F3)
                            WaitUntil(Function() field.PseudoMode)
                            TypeText(field, code)
                            ' Validating is raised directly, so the code is resolved without
                            ' moving focus away from the field.
                            OnUi(Sub() Raise(field, "OnValidating", New CancelEventArgs()))
                        End Sub
            ' An unknown code leaves pseudo mode on with an error, so F3 is pressed again to leave
            ' it before the known code is tried.
            enter("NOPE")
            Assert.Equal("Error occured retrieving Account by Pseudo Code", OnUi(Function() pair.Item2.Text))
            PressKey(field, Keys.F3)
            WaitUntil(Function() Not field.PseudoMode)
            enter("TUIT")
            Assert.False(OnUi(Function() field.PseudoMode))
            Assert.Equal("1000001310000", OnUi(Function() field.ClipText))
        Next
    End Sub

    <Fact>
    Public Sub AccountLookup_PickLandsInTheFieldAndTheLabelCancels()
        Dim f As frmArSetup = OpenAdd()
        For Each pair In {Tuple.Create(m.ARS010qactAccount, m.tslAccountLookupActive), Tuple.Create(m.ARS020qactAccount, m.tslAccountLookupActive), Tuple.Create(f.qActAccount, f.tslAccountLookupActive)}
            Dim field As TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl = pair.Item1
            Dim lookup As Form = Nothing
            Dim open = Sub()
                           PressKey(field, Keys.F2)
                           WaitUntil(Function()
                                         ' The wait assigns lookup as it goes, so the steps after
                                         ' open() use the window it found.
                                         lookup = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(w) w.Name = "TELTANORLookupWindow" AndAlso w.Visible)
                                         Return lookup IsNot Nothing AndAlso pair.Item2.Visible
                                     End Function)
                       End Sub
            OnUi(Sub() field.ClipText = "1000004500000")
            open()
            OnUi(Sub()
                     Dim list As ListView = CType(lookup.Controls("lvAccounts"), ListView)
                     list.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "1000001310000").Selected = True
                     Raise(list, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                 End Sub)
            WaitUntil(Function() field.ClipText = "1000001310000" AndAlso Not pair.Item2.Visible)
            OnUi(Sub() field.ClipText = "1000004500000")
            open()
            OnUi(Sub() pair.Item2.PerformClick())
            WaitUntil(Function() Not lookup.Visible AndAlso Not pair.Item2.Visible)
            Assert.Equal("1000004500000", OnUi(Function() field.ClipText))
        Next
    End Sub

End Class
