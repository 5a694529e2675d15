Imports System.IO
Imports System.Reflection
Imports Xunit

''' <summary>Post Receipts: the tab's search and quick search, posting through frmPostReceipts and frmPostReceipt, and the
''' print screen of frmPostReceipt.</summary>
Public Class PostReceiptsTests
    Implements IDisposable

    Public Sub New()
        ' WaitUntil goes through App.Main, so it also starts the shared program if this is the
        ' first test, and 60 s leaves room for that start; Dispose then clears what an earlier
        ' test left open.
        WaitUntil(Function() __ARSCTLDiNo <> "", 60) ' the main window's Load has run to its end
        Dispose()
    End Sub

    ''' <summary>Leaves an open receipt window through its Cancel (No to "save your changes?"), then the rest:
    ''' CloseDialogs would wait on the UI thread for the question its closing asks.</summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        ' OpenForm returns the latest receipt window still in the open forms, or Nothing.
        Dim d As frmPostReceipt = OpenForm(Of frmPostReceipt)()
        If d IsNot Nothing AndAlso OnUi(Function() d.Visible) Then
            ClickTool(d.tsbCancel)
            ' Cancel either closes an unchanged window at once or asks a question first, so the
            ' wait ends on whichever happens; No to that question discards the changes.
            WaitUntil(Function() Not d.Visible OrElse Application.OpenForms.Cast(Of Form).Any(Function(f) f.GetType().Name = "MessageBoxForm" AndAlso f.Visible))
            If OnUi(Function() d.Visible) Then AnswerMessage(DialogResult.No)
            WaitUntil(Function() Not d.Visible)
        End If
        ' What is left, such as the receipts list, is closed once the receipt window is gone.
        CloseDialogs()
    End Sub

    ' ---- helpers: the user's steps ----

    Private Shared Function Search(ByVal ar As Boolean, ByVal xr As Boolean, ByVal yearsBackIndex As Integer) As List(Of String)
        Dim m As frmMain = App.Main
        ' Clearing the fields first keeps earlier filters out of the result, and both via boxes
        ' are ticked so that only the type boxes and years back decide it.
        OnUi(Sub()
                 m.SSTMain.SelectedIndex = 1
                 m.mnuClearFields.PerformClick()
                 m.ARS020chkTypeAR.Checked = ar
                 m.ARS020chkTypeXR.Checked = xr
                 m.ARS020chkViaRevenue.Checked = True
                 m.ARS020chkViaReserve.Checked = True
                 m.qdrpYearsBack.SelectedIndex = yearsBackIndex
                 m.mnuSearch.PerformClick()
             End Sub)
        ' Each row becomes type, number, "/" and fiscal year, for example "XR000101/26".
        Return OnUi(Function() m.ARS020qgrdPostRecs.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(C_GARS20_TYPE).Value) & CStr(r.Cells(C_GARS20_NUMBER).Value) & "/" & CStr(r.Cells(C_GARS20_FY).Value)).ToList())
    End Function

    Private Shared Function OpenReceipts(ByVal type As String, ByVal no As String) As frmPostReceipts
        Dim m As frmMain = App.Main
        OnUi(Sub()
                 m.SSTMain.SelectedIndex = 1
                 ' Years back index 0 is set so that the quick search looks only in the nearest
                 ' years.
                 m.qdrpYearsBack.SelectedIndex = 0
                 m.optQuickAR02.Checked = (type = "AR")
                 m.optQuickXR02.Checked = (type = "XR")
                 ' The number is typed without padding: "101" opens receivable 000101.
                 m.qtbQuickARS02.Text = no
             End Sub)
        ' The button opens the modal list window, so the click is posted and the window is
        ' awaited.
        Post(Sub() m.btnQuickARS02.PerformClick())
        Return WaitForForm(Of frmPostReceipts)()
    End Function

    ''' <summary>Selects a row (-1: none) and clicks a command of the list; returns the receipt window.</summary>
    Private Shared Function OpenDetail(ByVal list As frmPostReceipts, ByVal button As ToolStripItem, Optional ByVal row As Integer = -1) As frmPostReceipt
        ' The row is selected before the click so the command acts on it; -1 leaves the current
        ' row as it is.
        If row >= 0 Then OnUi(Sub() list.qgrdPostRecs.GoToRow(row))
        ClickTool(button)
        Return WaitForForm(Of frmPostReceipt)()
    End Function

    ''' <summary>Clicks a command of the receipt window and waits until it has run; returns the status text.</summary>
    Private Shared Function Run(ByVal d As frmPostReceipt, ByVal button As ToolStripItem) As String
        ' The window's private blnIsCommandRunning flag is read by reflection. The status is
        ' cleared first so new text can be told from old, and both conditions are awaited because
        ' the text can appear before the command has finished.
        Dim busy As FieldInfo = GetType(frmPostReceipt).GetField("blnIsCommandRunning", BindingFlags.Instance Or BindingFlags.NonPublic)
        OnUi(Sub() d.tslStatus.Text = "")
        ClickTool(button)
        WaitUntil(Function() d.tslStatus.Text <> "" AndAlso Not CBool(busy.GetValue(d)))
        Return OnUi(Function() d.tslStatus.Text)
    End Function

    ''' <summary>
    ''' Every receipt gets the same deposit number, 7001, so only the amount and description differ
    ''' between tests.
    ''' </summary>
    Private Shared Sub Type(ByVal d As frmPostReceipt, ByVal amount As String, ByVal desc As String)
        OnUi(Sub()
                 d.qmnypAmount.Text = amount
                 d.qtxtpDesc.Text = desc
                 d.qnbrpDepositNo.Text = "7001"
             End Sub)
    End Sub

    Private Sub CloseAll(ByVal list As frmPostReceipts)
        ' Closes the receipt window and the list, then waits until the list is hidden so the next
        ' OpenReceipts cannot find this old window.
        Dispose()
        WaitUntil(Function() Not list.Visible)
    End Sub

    Private Shared Function Amount(ByVal text As String) As Decimal
        ' Blank text counts as zero; other text goes through CDec in the current culture, so
        ' "125,000.00" gives 125000.
        Return If(text.Trim = "", 0D, CDec(text))
    End Function

    ''' <summary>The list's receipts: amount received of each row.</summary>
    Private Shared Function Received(ByVal list As frmPostReceipts) As Decimal
        ' The sum of the Amount Received column over every row, which the list's Receipts to Date
        ' must equal.
        Return OnUi(Function() list.qgrdPostRecs.Rows.Cast(Of DataGridViewRow).Sum(Function(r) CDec(r.Cells(C_GPRS_AMOUNT_REC).Value)))
    End Function

    ' ---- the commands, as a user gives them ----

    <Fact>
    Public Sub PostTab_SearchFindsReceivablesByTypeAndYearsBack()
        ' Years back index 0 takes fiscal years 26 and 25 but not 24; index 1 adds 24.
        Dim rows As List(Of String) = Search(True, True, 0)
        Assert.Contains("XR000101/26", rows)
        Assert.Contains("XR000090/25", rows)
        Assert.Contains("AR000150/25", rows)
        Assert.DoesNotContain("XR000080/24", rows)
        ' The established-records count shown on the tab equals the number of rows found.
        Assert.Equal(CStr(rows.Count), OnUi(Function() App.Main.ARS020qnbrEstablishedRecs.Text))

        rows = Search(True, True, 1)
        Assert.Contains("XR000080/24", rows)
        Assert.Contains("AR000120/24", rows)

        ' With AR unticked, no row may start with AR.
        rows = Search(False, True, 0)
        Assert.Contains("XR000101/26", rows)
        Assert.DoesNotContain(rows, Function(r) r.StartsWith("AR"))

        ' An object that is not a number is refused, and the window stays usable.
        OnUi(Sub()
                 ' The receivable object must be numeric: "AB" is refused in the status bar, and
                 ' the main window stays enabled.
                 App.Main.ARS020qtxtRcvObject.Text = "AB"
                 App.Main.mnuSearch.PerformClick()
             End Sub)
        Assert.Equal("Invalid Rcv Object", OnUi(Function() App.Main.tslStatus.Text))
        Assert.True(OnUi(Function() App.Main.Enabled))
    End Sub

    <Fact>
    Public Sub QuickSearchByNumber_OpensTheReceiptsWindow_XRAndAR()
        Dim list As frmPostReceipts = OpenReceipts("XR", "101")
        ' The header shows the number padded to six digits, the type and the receivable amount.
        Assert.Equal("000101 XR 125,000.00", OnUi(Function() list.txtRecNum.Text & " " & list.txtType.Text & " " & list.txtAmount.Text))
        Assert.Equal("FIRST HALF COLLECTIONS", OnUi(Function() CStr(list.qgrdPostRecs.Rows(0).Cells(C_GPRS_DESC).Value)))
        Dim got As Decimal = Received(list)
        Assert.Equal(got, Amount(OnUi(Function() list.txtRecsToDate.Text)))
        ' Remaining is the receivable amount less what the rows received, for example 125,000.00
        ' less 40,000.00 gives 85,000.00.
        Assert.Equal(125000D - got, Amount(OnUi(Function() list.txtRemaining.Text)))
        CloseAll(list)

        list = OpenReceipts("AR", "202")
        Assert.Equal("000202 AR", OnUi(Function() list.txtRecNum.Text & " " & list.txtType.Text))
        Assert.Equal("E-RATE FIRST PAYMENT", OnUi(Function() CStr(list.qgrdPostRecs.Rows(0).Cells(C_GPRS_DESC).Value)))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub XR_AddPartialThenFinal_TotalsUpdateAndFinalSwitchesToInspect()
        Dim list As frmPostReceipts = OpenReceipts("XR", "102")
        ' The row count and remaining amount are noted before adding, so the effect of each save
        ' can be measured.
        Dim rows As Integer = OnUi(Function() list.qgrdPostRecs.RowCount)
        Dim remaining As Decimal = Amount(OnUi(Function() list.txtRemaining.Text))
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
        Assert.Equal("Add", OnUi(Function() d.tslOption.Text))

        Type(d, "1000", "XR PARTIAL")
        ' A partial save of 1000 adds one row, lowers Remaining by 1000 in both the list and the
        ' receipt window, and clears the amount field for the next entry.
        Assert.Contains("Partial receipt", Run(d, d.tsbSaveandStay))
        WaitUntil(Function() list.qgrdPostRecs.RowCount = rows + 1)
        Assert.Equal(remaining - 1000D, Amount(OnUi(Function() list.txtRemaining.Text)))
        Assert.Equal(remaining - 1000D, Amount(OnUi(Function() d.qmnyRemaining.Text)))
        Assert.Equal(Amount(OnUi(Function() list.txtRecsToDate.Text)), Amount(OnUi(Function() d.qmnyRecsToDate.Text)))
        Assert.Equal("", OnUi(Function() d.qmnypAmount.Text))

        OnUi(Sub() d.rdoFinal.PerformClick())
        Type(d, "900", "XR FINAL")
        Assert.Contains("switching to Inspect", Run(d, d.tsbSaveandStay))
        WaitUntil(Function() list.qgrdPostRecs.RowCount = rows + 2)
        ' After a partial 1000 and a final 900, the final row is marked F and carries remaining
        ' less 1900 as over/under; for example, 5,000.00 remaining gives 3,100.00.
        Assert.Equal({"F", String.Format("{0:#,##0.00}", remaining - 1900D)}, OnUi(Function() {CStr(list.qgrdPostRecs.Rows(rows + 1).Cells(C_GPRS_PF).Value), CStr(list.qgrdPostRecs.Rows(rows + 1).Cells(C_GPRS_OU_AMOUNT).Value)}))
        Assert.Equal("Inspect", OnUi(Function() d.tslOption.Text))
        ' A final receipt moves the window to Inspect, with nothing left to save or edit, and the
        ' list offers none of Add, Change or Delete.
        Assert.False(OnUi(Function() d.tsbSaveandStay.Enabled OrElse d.qmnypAmount.Editable OrElse d.rdoPartial.Enabled))
        Assert.False(OnUi(Function() list.tsbAdd.Enabled OrElse list.tsbChange.Enabled OrElse list.tsbDelete.Enabled))
        CloseAll(list)
        ' Opened again, the receivable with its final receipt still offers only Inspect.
        list = OpenReceipts("XR", "102")
        Assert.False(OnUi(Function() list.tsbAdd.Enabled OrElse list.tsbChange.Enabled OrElse list.tsbDelete.Enabled))
        Assert.True(OnUi(Function() list.tsbInspect.Enabled))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub AR_FinalReceipt_PostsTheOverUnderToTheFundBalanceObject()
        ' The server keeps the account balances in accounts.txt in its work folder; Balance reads
        ' them.
        Dim accounts As String = Path.Combine(App.Server.WorkDir, "accounts.txt")
        Dim list As frmPostReceipts = OpenReceipts("AR", "201")
        Dim remaining As Decimal = Amount(OnUi(Function() list.txtRemaining.Text))
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
        Type(d, "15000", "AR FINAL")
        OnUi(Sub() d.rdoFinal.PerformClick())
        ' For an AR final, the over/under object defaults to 0710, and the amount is remaining
        ' less the amount typed.
        Assert.Equal({"0710", String.Format("{0:#,##0.00}", remaining - 15000D)}, OnUi(Function() {d.qtxtpOUObject.Text, d.qmnypOUAmount.Text}))
        Dim fundBalance As Decimal = Balance(accounts, "1000000710000")

        Dim status As String = Run(d, d.tsbSaveandStay)
        Assert.Contains("switching to Inspect", status)
        Assert.Contains("0710", status)
        ' The fund balance account moves by the over/under: with 16,000 remaining, a 15,000 final
        ' gives 1,000, and the balance drops by 1,000.
        Assert.Equal(fundBalance - (remaining - 15000D), Balance(accounts, "1000000710000"))
        Assert.False(OnUi(Function() list.tsbAdd.Enabled))
        CloseAll(list)
    End Sub

    Private Shared Function Balance(ByVal accounts As String, ByVal account As String) As Decimal
        ' Takes the first pipe-separated line with more than five fields for district 05, year 26
        ' and the account; First throws when there is none. The sixth field is read in the
        ' invariant culture.
        Dim row As String() = File.ReadAllLines(accounts).Select(Function(l) l.Split("|"c)).First(Function(r) r.Length > 5 AndAlso r(0) = "05" AndAlso r(1) = "26" AndAlso r(2) = account)
        Return Decimal.Parse(row(5), Globalization.CultureInfo.InvariantCulture)
    End Function

    <Fact>
    Public Sub ChangeAReceipt_TheReplyRecordUpdatesTheAuditLine()
        Dim list As frmPostReceipts = OpenReceipts("AR", "202")
        ' A line of its own is added so that changing it leaves the seeded receipts as they are.
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
        Type(d, "10", "TO CHANGE")
        Run(d, d.tsbSaveandExit)
        WaitUntil(Function() Not d.Visible)
        Dim last As Integer = OnUi(Function() list.qgrdPostRecs.RowCount) - 1

        d = OpenDetail(list, list.tsbChange, last)
        Assert.Equal("Change", OnUi(Function() d.tslOption.Text))
        Assert.Equal("TO CHANGE", OnUi(Function() d.qtxtpDesc.Text))
        Dim remaining As Decimal = Amount(OnUi(Function() d.qmnyRemaining.Text))
        ' The audit label is emptied, so the text checked below can only come from the server's
        ' reply to the change.
        OnUi(Sub() d.lblAuditData.Text = "")
        Type(d, "25", "CHANGED")
        Assert.Contains("changed", Run(d, d.tsbSaveandStay))
        Assert.Contains("Audit Date: " & CStr(Today), OnUi(Function() d.lblAuditData.Text))
        Assert.EndsWith("Audit ID: ARCLERK", OnUi(Function() d.lblAuditData.Text).TrimEnd)
        WaitUntil(Function() CStr(list.qgrdPostRecs.Rows(last).Cells(C_GPRS_DESC).Value) = "CHANGED")
        Assert.Equal("25.00", OnUi(Function() CStr(list.qgrdPostRecs.Rows(last).Cells(C_GPRS_AMOUNT_REC).Value)))
        ' The saved line stays out of the totals, so Final's over/under is what remains less it.
        Assert.Equal(remaining, Amount(OnUi(Function() d.qmnyRemaining.Text)))
        ' Final then gives remaining less the new 25, for example 500.00 remaining gives 475.00.
        OnUi(Sub() d.rdoFinal.PerformClick())
        Assert.Equal(String.Format("{0:#,##0.00}", remaining - 25D), OnUi(Function() d.qmnypOUAmount.Text))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub InspectShowsNothingEditable_PrevAndNextMoveThroughTheList()
        ' Receivable XR 090 has at least two receipts, so Next and Prev have somewhere to go.
        Dim list As frmPostReceipts = OpenReceipts("XR", "090")
        Dim descs As List(Of String) = OnUi(Function() list.qgrdPostRecs.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(C_GPRS_DESC).Value)).ToList())
        Assert.True(descs.Count >= 2)
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbInspect, 0)
        Assert.Equal("Inspect", OnUi(Function() d.tslOption.Text))
        Assert.Equal(descs(0), OnUi(Function() d.qtxtpDesc.Text))
        ' In Inspect, no field of the receipt may be editable, nor may either kind or save be
        ' chosen.
        Assert.False(OnUi(Function() d.qmnypAmount.Editable OrElse d.qtxtpDesc.Editable OrElse d.qtxtpOUObject.Editable OrElse d.qnbrpDepositNo.Editable OrElse d.qdtepDate.Editable))
        Assert.False(OnUi(Function() d.rdoFinal.Enabled OrElse d.rdoPartial.Enabled OrElse d.tsbSaveandExit.Enabled OrElse d.tsbSaveandStay.Enabled))

        ClickTool(d.tsbNext)
        WaitUntil(Function() d.qtxtpDesc.Text = descs(1) AndAlso list.qgrdPostRecs.GetCurrentRow = 1)
        ClickTool(d.tsbPrev)
        WaitUntil(Function() d.qtxtpDesc.Text = descs(0) AndAlso list.qgrdPostRecs.GetCurrentRow = 0)
        ClickTool(d.tsbPrev)
        ' Prev from the first row wraps to the last, and the list's current row follows the
        ' receipt window.
        WaitUntil(Function() d.qtxtpDesc.Text = descs.Last AndAlso list.qgrdPostRecs.GetCurrentRow = descs.Count - 1)
        Assert.Equal("Inspect", OnUi(Function() d.tslOption.Text))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub InspectAndChange_OpenAReceiptStoredWithABlankOverUnderObject()
        ' Both receivables are opened in both modes, four times in all, each time through a
        ' freshly opened list.
        For Each receivable In {Tuple.Create("XR", "090"), Tuple.Create("AR", "150")}
            For Each mode In {"Inspect", "Change"}
                Dim list As frmPostReceipts = OpenReceipts(receivable.Item1, receivable.Item2)
                OnUi(Sub()
                         ' The first row's key, taken from the grid's index column, finds its
                         ' receipt in the in-memory dictionary; its over/under object is blanked,
                         ' and the record is written back under the same key.
                         Dim key As String = CStr(list.qgrdPostRecs.GetCellValue(C_GPRS_ARR_INDEX, 0))
                         If receivable.Item1 = "XR" Then
                             Dim r As TELTANORSystem.Databases.GLDSYS.D_AR_RECEIVED = dctDARReceived(key)
                             r.ReconOb = ""
                             dctDARReceived(key) = r
                         Else
                             Dim r As TELTANORSystem.Databases.GLDSYS.AR_RECEIVED = dctARReceived(key)
                             r.ReconOb = ""
                             dctARReceived(key) = r
                         End If
                     End Sub)
                Dim d As frmPostReceipt = OpenDetail(list, If(mode = "Inspect", list.tsbInspect, list.tsbChange), 0)
                Assert.Equal(mode, OnUi(Function() d.tslOption.Text))
                ' A receipt with no over/under object must still open, read as partial.
                Assert.True(OnUi(Function() d.rdoPartial.Checked))
                CloseAll(list)
            Next
        Next
    End Sub

    <Fact>
    Public Sub DeleteAReceipt_AsksAndRemovesTheLine()
        Dim list As frmPostReceipts = OpenReceipts("XR", "103")
        ' A line of its own is added for deletion, so no seeded receipt is lost.
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
        Type(d, "50", "TO DELETE")
        Run(d, d.tsbSaveandExit)
        WaitUntil(Function() Not d.Visible)
        Dim rows As Integer = OnUi(Function() list.qgrdPostRecs.RowCount)
        Dim got As Decimal = Received(list)

        OnUi(Sub() list.qgrdPostRecs.GoToRow(rows - 1))
        ClickTool(list.tsbDelete)
        ' The question names the line by its position and the receivable; answering No must keep
        ' the line.
        Assert.StartsWith("Delete receipt line " & rows & " of XR 000103", AnswerMessage(DialogResult.No))
        ClickTool(list.tsbDelete)
        AnswerMessage(DialogResult.Yes)
        WaitUntil(Function() list.qgrdPostRecs.RowCount = rows - 1 AndAlso list.tslStatus.Text.Contains("deleted"))
        ' Yes removes one row, and Receipts to Date drops by the 50 that was added.
        Assert.Equal(got - 50D, Amount(OnUi(Function() list.txtRecsToDate.Text)))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub CancelOnAChangedReceipt_AsksBeforeLeaving()
        Dim list As frmPostReceipts = OpenReceipts("XR", "101")
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
        Type(d, "12", "NOT SAVED")
        ClickTool(d.tsbCancel)
        ' Yes to the question keeps the window open with the unsaved data; No on the second Cancel
        ' leaves without saving.
        Assert.StartsWith("The data on this form has been changed.", AnswerMessage(DialogResult.Yes))
        Assert.True(OnUi(Function() d.Visible))
        ClickTool(d.tsbCancel)
        AnswerMessage(DialogResult.No)
        WaitUntil(Function() Not d.Visible)
        Assert.DoesNotContain("NOT SAVED", OnUi(Function() list.qgrdPostRecs.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells(C_GPRS_DESC).Value)).ToList()))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub PrintScreen_SavesAnImageOfTheReceiptWindow()
        Dim folder As String = Path.Combine(App.Server.WorkDir, "print")
        Dim list As frmPostReceipts = OpenReceipts("XR", "101")
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbInspect, 0)
        ' The print folder is the one passed to the program when it was started; it may not exist
        ' before the first print, hence the zero.
        Dim before As Integer = If(Directory.Exists(folder), Directory.GetFiles(folder, "frmPostReceipt_*.png").Length, 0)
        Assert.Equal("Screen print has been routed to local printer", Run(d, d.tsbPrintScreen))
        Assert.Equal(before + 1, Directory.GetFiles(folder, "frmPostReceipt_*.png").Length)
        ' Max picks the last file name in sort order; the image must show more than one colour, so
        ' it is not blank.
        Assert.True(ShowsMoreThanOneColour(Directory.GetFiles(folder, "frmPostReceipt_*.png").Max()))
        CloseAll(list)
    End Sub

    ' ---- the rules the commands rest on ----

    <Fact>
    Public Sub Checks_DateAmountAndOverUnderObject_RefuseTheSave()
        Dim list As frmPostReceipts = OpenReceipts("XR", "090")
        Dim rows As Integer = OnUi(Function() list.qgrdPostRecs.RowCount)
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
        Type(d, "10", "CHECKS")
        ' Fiscal year 26 runs from 1 July 2026 to 30 June 2027: one day outside either end is
        ' refused, and the last day is kept for the checks that follow.
        OnUi(Sub() d.qdtepDate.Value = New Date(2026, 6, 30))
        Assert.Equal("Date needs to be within the fiscal year", Run(d, d.tsbSaveandStay))
        OnUi(Sub() d.qdtepDate.Value = New Date(2027, 7, 1))
        Assert.Equal("Date needs to be within the fiscal year", Run(d, d.tsbSaveandStay))
        OnUi(Sub() d.qdtepDate.Value = New Date(2027, 6, 30))

        OnUi(Sub() d.qmnypAmount.Text = "ten")
        Assert.Equal("Invalid value for Amount", Run(d, d.tsbSaveandStay))

        OnUi(Sub() d.qmnypAmount.Text = "10")
        OnUi(Sub() d.rdoFinal.PerformClick())
        ' 9999 is not a known object; 0101 (the COCASH value the main window test sees) and 0901
        ' are both refused as cash or control objects.
        For Each bad As String() In {({"9999", "Invalid Over/Und. Object: 9999"}), ({"0101", "Over/Und. Object cannot be a Cash or Control Object"}), ({"0901", "Over/Und. Object cannot be a Cash or Control Object"})}
            OnUi(Sub() d.qtxtpOUObject.Text = bad(0))
            Assert.Equal(bad(1), Run(d, d.tsbSaveandStay))
        Next
        ' No refused save may add a line or move the window out of Add.
        Assert.Equal("Add", OnUi(Function() d.tslOption.Text))
        Assert.Equal(rows, OnUi(Function() list.qgrdPostRecs.RowCount))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub FinalAndPartial_OverUnderIsRemainingLessAmount_ObjectByTypeAndRevenue()
        ' XR revenue (101): the FUNDBAL object; XR reserve (102): the account's object; partial: none.
        For Each c As String() In {({"101", "0710"}), ({"102", "3110"})}
            Dim list As frmPostReceipts = OpenReceipts("XR", c(0))
            Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
            ' Over/under is remaining less the amount: 1,000.00 remaining less 100.25 gives
            ' 899.75.
            Dim remaining As Decimal = Amount(OnUi(Function() d.qmnyRemaining.Text))
            Type(d, "100.25", "RULES")
            OnUi(Sub() d.rdoFinal.PerformClick())
            Assert.Equal({c(1), String.Format("{0:#,##0.00}", remaining - 100.25D)}, OnUi(Function() {d.qtxtpOUObject.Text, d.qmnypOUAmount.Text}))
            Assert.True(OnUi(Function() d.qtxtpOUObject.Editable))
            OnUi(Sub() d.rdoPartial.PerformClick())
            ' Going back to Partial sets the object to 0000, empties the amount and locks the
            ' object field.
            Assert.Equal({"0000", "", "False"}, OnUi(Function() {d.qtxtpOUObject.Text, d.qmnypOUAmount.Text, CStr(d.qtxtpOUObject.Editable)}))
            CloseAll(list)
        Next
    End Sub

    <Fact>
    Public Sub Change_BacksTheLineOutOfTheTotals_AndFinalOnlyOnTheLastLine()
        Dim list As frmPostReceipts = OpenReceipts("XR", "090")
        Dim rows As Integer = OnUi(Function() list.qgrdPostRecs.RowCount)
        Dim total As Decimal = Received(list)
        Dim first As Decimal = OnUi(Function() CDec(list.qgrdPostRecs.Rows(0).Cells(C_GPRS_AMOUNT_REC).Value))
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbChange, 0)
        ' Changing the first line backs it out of the totals: Receipts to Date is the total less
        ' that line, and Remaining is the 118,000.00 receivable less that, for example 118,000 −
        ' 30,000 + 10,000 = 98,000.
        Assert.Equal(total - first, Amount(OnUi(Function() d.qmnyRecsToDate.Text)))
        Assert.Equal(118000D - total + first, Amount(OnUi(Function() d.qmnyRemaining.Text)))
        ' Final is offered only on the last line: off on the first, on for the last row.
        Assert.False(OnUi(Function() d.rdoFinal.Enabled))
        CloseAll(list)

        list = OpenReceipts("XR", "090")
        d = OpenDetail(list, list.tsbChange, rows - 1)
        Assert.True(OnUi(Function() d.rdoFinal.Enabled))
        Dim remaining As Decimal = Amount(OnUi(Function() d.qmnyRemaining.Text))
        ' An amount typed with a thousands separator is taken as 1000.
        OnUi(Sub() d.qmnypAmount.Text = "1,000.00")
        OnUi(Sub() d.rdoFinal.PerformClick())
        Assert.Equal(String.Format("{0:#,##0.00}", remaining - 1000D), OnUi(Function() d.qmnypOUAmount.Text))
        CloseAll(list)
    End Sub

    <Fact>
    Public Sub AR_FinalWhoseOverUnderAccountIsNotInTheYear_SaysTheReceiptWasAccepted()
        ' AR 151's over/under account is missing from year 26: the status reports error 2, yet the
        ' receipt is still added as a row.
        Dim list As frmPostReceipts = OpenReceipts("AR", "151")
        Dim rows As Integer = OnUi(Function() list.qgrdPostRecs.RowCount)
        Dim d As frmPostReceipt = OpenDetail(list, list.tsbAdd)
        Type(d, "1100", "FIELD RENTAL FINAL")
        OnUi(Sub() d.rdoFinal.PerformClick())
        Dim status As String = Run(d, d.tsbSaveandStay)
        Assert.Contains("Error: 2 - Receipt was accepted, please add Account ", status)
        Assert.Contains(" into FY 26", status)
        WaitUntil(Function() list.qgrdPostRecs.RowCount = rows + 1)
        CloseAll(list)
    End Sub

End Class
