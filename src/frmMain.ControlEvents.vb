' Handles the main form's control events for the receivable screens. Toolbar and menu clicks pass
' a command word to cmdCentral, while grid clicks and Enter keys open a row through
' ChangeExpectedReceivables or ChangePostReceipts. Server calls follow one pattern: clear
' booServerResponse, send a ServerCommandInfo through _MySocketProxy, call ServerResponse, then
' read strRetMsg and booValidRecord. Account lookups set strGLSource before the lookup opens, so
' UpdateClipText later knows which account field gets the returned text. The quick-change buttons
' set QuickChange, QuickType and QuickNum around a search and a "Change" command, then clear them
' again.
#Region " Imports "

Imports System.Globalization
Imports TELTANORSystem.TELTANORNetBase.QSSXDSProxy
Imports TELTANORSystem.Security.SecurityClass
Imports TELTANORSystem.Databases
Imports TELTANORSystem.ConstantsAndStructures
Imports TELTANORSystem.ConstantsAndStructures.TELTANORConstants
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.QSSJAC018
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.General.FileRoutines
Imports TELTANORSystem.Databases.GLDSYS


#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator


#Region " Control Event Handlers, Methods"

    ''' <summary>
    ''' Asks the server for the application dates of UserYear and parses the reply by fixed
    ''' character positions. Characters 0-1 are the fiscal year number, 2-9 the application date,
    ''' 10-17 the fiscal year start and 18-25 the fiscal year end, each date laid out as yyyyMMdd.
    ''' For example "0520240315" gives fy_no 5 and App_date from "03/15/2024".
    ''' </summary>
    Friend Sub GetAppDates()

        Dim strDate As String


        ' The response flag is cleared before the command is sent, as in every server call in this
        ' file, so ServerResponse starts from a known state.
        booServerResponse = False
        _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "36", "01", "00", "N", UserYear))
        Call StatusBarSetMSG(Me.tslStatus, "Retrieving Application Dates, Please Wait...")
        ' If no reply comes back or the record is not valid, AppDateCurFY keeps its earlier
        ' values, but the status message is still cleared below.
        If ServerResponse(booServerResponse) = True Then
            If booValidRecord Then
                ' fy_no changes only when the first two characters are numeric, so a blank or
                ' garbled prefix leaves the old number.
                If IsNumeric(strRetMsg.Substring(0, 2)) Then
                    AppDateCurFY.fy_no = CInt(strRetMsg.Substring(0, 2))
                End If

                ' Each date is rebuilt as month/day/year and assigned only when IsDate accepts it,
                ' so one bad field does not block the others.
                strDate = (strRetMsg.Substring(6, 2) & "/" & strRetMsg.Substring(8, 2) & "/" & strRetMsg.Substring(2, 4))
                If IsDate(strDate) Then AppDateCurFY.App_date = CDate(strDate)

                ' Mid is 1-based, so Mid(strRetMsg, 15, 2) reads the same characters as
                ' Substring(14, 2) in the assignment. The check and the value therefore always
                ' agree.
                strDate = (Mid(strRetMsg, 15, 2) & "/" & Mid(strRetMsg, 17, 2) & "/" & Mid(strRetMsg, 11, 4))
                If IsDate(strDate) Then AppDateCurFY.fy_date_beg = CDate(strRetMsg.Substring(14, 2) & "/" & strRetMsg.Substring(16, 2) & "/" & strRetMsg.Substring(10, 4))

                strDate = (Mid(strRetMsg, 23, 2) & "/" & Mid(strRetMsg, 25, 2) & "/" & Mid(strRetMsg, 19, 4))
                If IsDate(strDate) Then AppDateCurFY.fy_date_end = CDate(strRetMsg.Substring(22, 2) & "/" & strRetMsg.Substring(24, 2) & "/" & strRetMsg.Substring(18, 4))
            End If
        End If
        Call StatusBarClearMsg(Me.tslStatus)
    End Sub
    ''' <summary>
    ''' Environment.Exit ends the process at once with code 0, whatever reason is passed. Form
    ''' closing handlers are not run on this path.
    ''' </summary>
    Public Sub TerminateApplication(ByVal sender As Object, ByVal reason As String) Implements ITerminator.TerminateApplication
        Environment.Exit(0)
    End Sub
    ''' <summary>
    ''' Tool strip buttons are dispatched by their displayed Text, so changing a button's caption
    ''' changes which cmdCentral command it runs.
    ''' </summary>
    Private Sub tsMain_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles tsMain.ItemClicked

        cmdCentral(e.ClickedItem.Text)

    End Sub
    Private Sub ProcessToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuReport.Click
        cmdCentral("Report")
    End Sub
    ''' <summary>
    ''' One Enter handler serves all record-number and quick-search boxes. It selects the whole text
    ''' so typing replaces it, and TryCast skips any sender that is not a TELTANORTextBox.
    ''' </summary>
    Private Sub ARS010qtxtFromRecNum_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles ARS010qtxtFromRecNum.Enter, ARS010qtxtToRecNum.Enter, ARS020qtxtToRecNum.Enter, ARS020qtxtFromRecNum.Enter, qtbQuickARS01.Enter, qtbQuickARS02.Enter
        Dim txt As TELTANORTextBox = TryCast(sender, TELTANORTextBox)
        If txt IsNot Nothing Then
            txt.SelectAll()
        End If
    End Sub
    ''' <summary>
    ''' Enter starts the quick search only when the box holds a number. Other text is left for the
    ''' user to correct.
    ''' </summary>
    Private Sub qtbQuickARS01_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qtbQuickARS01.KeyUp
        If e.KeyCode = Keys.Enter AndAlso IsNumeric(qtbQuickARS01.Text) Then
            btnQuickARS01.PerformClick()
        End If
    End Sub
    Private Sub qtbQuickARS02_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles qtbQuickARS02.KeyUp
        If e.KeyCode = Keys.Enter AndAlso IsNumeric(qtbQuickARS02.Text) Then
            btnQuickARS02.PerformClick()
        End If
    End Sub
    ''' <summary>
    ''' On leaving a record-number box, numeric text is padded to six digits. For example "42"
    ''' becomes "000042", and an empty or non-numeric value is left as typed.
    ''' </summary>
    Private Sub ARS010qtxtFromRecNum_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles ARS010qtxtFromRecNum.LostFocus, ARS010qtxtToRecNum.LostFocus, ARS020qtxtToRecNum.LostFocus, ARS020qtxtFromRecNum.LostFocus, qtbQuickARS01.LostFocus, qtbQuickARS02.LostFocus
        Dim txt As TELTANORTextBox = TryCast(sender, TELTANORTextBox)
        If txt IsNot Nothing Then
            If IsNumeric(txt.Text.Trim) Then
                txt.Text = String.Format("{0:000000}", CType(txt.Text, Integer))
            End If
        End If
    End Sub
    Private Sub mnuClearFields_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuClearFields.Click
        cmdCentral("ClearFields")
    End Sub
    Private Sub mnuSearch_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSearch.Click
        cmdCentral("Search")
    End Sub
    Private Sub mnuDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDelete.Click
        cmdCentral("Delete")
    End Sub
    Private Sub mnuChange_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuChange.Click
        cmdCentral("Change")
    End Sub
    Private Sub mnuAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        cmdCentral("Add")
    End Sub
    Private Sub mnuInspect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuInspect.Click
        cmdCentral("Inspect")
    End Sub
    Private Sub mnuPrintScreen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintScreen.Click
        cmdCentral("PrintScreen")
    End Sub
    ''' <summary>
    ''' The flag follows the menu item's Checked state at the moment of the click.
    ''' </summary>
    Private Sub mnuClearSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuClearSettings.Click

        If mnuClearSettings.Checked = True Then
            booClearSettingsOnExit = True
        Else
            booClearSettingsOnExit = False
        End If
    End Sub
    ''' <summary>
    ''' Non-empty amounts are reformatted with group separators and two decimals. For example
    ''' "1234567.5" becomes "1,234,567.50".
    ''' </summary>
    Private Sub ARS010qmnyFromAmount_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ARS010qmnyFromAmount.LostFocus
        If ARS010qmnyFromAmount.Text.Trim <> "" Then
            ARS010qmnyFromAmount.Text = String.Format("{0:##,####,##0.00}", CDec(ARS010qmnyFromAmount.Text))
        End If
    End Sub
    Private Sub ARS010qmnyToAmount_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ARS010qmnyToAmount.LostFocus
        If ARS010qmnyToAmount.Text.Trim <> "" Then
            ARS010qmnyToAmount.Text = String.Format("{0:##,####,##0.00}", CDec(ARS010qmnyToAmount.Text))
        End If
    End Sub
    ''' <summary>
    ''' Row index -1 is the column header, so double-clicking a header to sort does not open a
    ''' record.
    ''' </summary>
    Private Sub ARS010qgrdSetUp_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ARS010qgrdSetUp.CellDoubleClick
        If e.RowIndex <> -1 Then
            ChangeExpectedReceivables(e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Sets Change, Add and Delete from the type in the row's type column. AR rows use the ARS010
    ''' access flag and the _can…ARS010 fields, and XR rows use ARS011 and the _can…ARS011 fields.
    ''' The flag must be "W" and GlobalWriteAccess must be true; otherwise all six items are
    ''' disabled. Any other type leaves the items as they were.
    ''' </summary>
    Private Sub ARS010qgrdSetUp_CellEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ARS010qgrdSetUp.CellEnter

        Select Case CStr(ARS010qgrdSetUp.GetCellValue(C_GARS10_TYPE, e.RowIndex))
            Case "AR"
                If SecurityRetrieveAccessFlag("QFINANCE", "GLAR", "ARS010") = "W" And GlobalWriteAccess Then
                    tsbChange.Enabled = _canChangeARS010
                    mnuChange.Enabled = _canChangeARS010
                    tsbAdd.Enabled = _canAddARS010
                    mnuAdd.Enabled = _canAddARS010
                    tsbDelete.Enabled = _canDeleteARS010
                    mnuDelete.Enabled = _canDeleteARS010
                Else
                    tsbChange.Enabled = False
                    mnuChange.Enabled = False
                    tsbAdd.Enabled = False
                    mnuAdd.Enabled = False
                    tsbDelete.Enabled = False
                    mnuDelete.Enabled = False
                End If

            Case "XR"
                If SecurityRetrieveAccessFlag("QFINANCE", "GLAR", "ARS011") = "W" And GlobalWriteAccess Then
                    tsbChange.Enabled = _canChangeARS011
                    mnuChange.Enabled = _canChangeARS011
                    tsbAdd.Enabled = _canAddARS011
                    mnuAdd.Enabled = _canAddARS011
                    tsbDelete.Enabled = _canDeleteARS011
                    mnuDelete.Enabled = _canDeleteARS011
                Else
                    tsbChange.Enabled = False
                    mnuChange.Enabled = False
                    tsbAdd.Enabled = False
                    mnuAdd.Enabled = False
                    tsbDelete.Enabled = False
                    mnuDelete.Enabled = False
                End If
        End Select

    End Sub
    ''' <summary>
    ''' The grid's own double-click event, its Enter event and the KeyDown handler below all open
    ''' the current row for change.
    ''' </summary>
    Private Sub ARS010qgrdSetUp_DblClickdataRow() Handles ARS010qgrdSetUp.DblClickdataRow
        ChangeExpectedReceivables(ARS010qgrdSetUp.GetCurrentRow)
    End Sub
    Private Sub ARS010qgrdSetUp_EnterKeyPressed(ByVal RowNumber As Integer, ByVal ColumnNumber As Integer) Handles ARS010qgrdSetUp.EnterKeyPressed
        ChangeExpectedReceivables(RowNumber)
    End Sub
    Private Sub ARS010qgrdSetUp_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ARS010qgrdSetUp.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Marking the key as suppressed stops any further key-press handling for Enter before
            ' the current row is opened.
            e.SuppressKeyPress = True
            ChangeExpectedReceivables(ARS010qgrdSetUp.GetCurrentRow)
        End If
    End Sub
    ''' <summary>
    ''' Draws a 1-based row number in the row header, 20 pixels right of and 4 pixels below the
    ''' row's top-left corner. Row index 0 shows "1".
    ''' </summary>
    Private Sub ARS010qgrdSetUp_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles ARS010qgrdSetUp.RowPostPaint
        Using b As New SolidBrush(ARS010qgrdSetUp.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((Val(e.RowIndex.ToString(CultureInfo.CurrentUICulture)) + 1).ToString, e.InheritedRowStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub
    ''' <summary>
    ''' Sorts with custom keys so that text comparison matches value order. Dates become yyyyMMdd,
    ''' so "12/01/2023" (20231201) sorts before "01/15/2024" (20240115). Amounts are zero-padded, so
    ''' 9.5 becomes "0000000009.50" and sorts before 10 as "0000000010.00".
    ''' </summary>
    Private Sub ARS010qgrdSetUp_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles ARS010qgrdSetUp.SortCompare

        Select Case e.Column.Name
            Case "RecDate", "AuditDate"
                Dim Date1 As String = String.Format("{0:yyyyMMdd}", CDate(e.CellValue1.ToString))
                Dim Date2 As String = String.Format("{0:yyyyMMdd}", CDate(e.CellValue2.ToString))

                e.SortResult = String.Compare(Date1, Date2)

                ' Equal keys are broken by comparing the Number column as text, which keeps the
                ' order of tied rows stable.
                If e.SortResult = 0 AndAlso e.Column.Name <> "Number" Then
                    e.SortResult = String.Compare(ARS010qgrdSetUp.Rows(e.RowIndex1).Cells("Number").Value.ToString, ARS010qgrdSetUp.Rows(e.RowIndex2).Cells("Number").Value.ToString)
                End If


            Case "Amount"
                Dim Amt1 As String = String.Format("{0:0000000000.00}", CDec(e.CellValue1.ToString))
                Dim Amt2 As String = String.Format("{0:0000000000.00}", CDec(e.CellValue2.ToString))

                e.SortResult = String.Compare(Amt1, Amt2)

                If e.SortResult = 0 AndAlso e.Column.Name <> "Number" Then
                    e.SortResult = String.Compare(ARS010qgrdSetUp.Rows(e.RowIndex1).Cells("Number").Value.ToString, ARS010qgrdSetUp.Rows(e.RowIndex2).Cells("Number").Value.ToString)
                End If
            Case Else
                e.SortResult = String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)

                If e.SortResult = 0 AndAlso e.Column.Name <> "Number" Then
                    e.SortResult = String.Compare(ARS010qgrdSetUp.Rows(e.RowIndex1).Cells("Number").Value.ToString, ARS010qgrdSetUp.Rows(e.RowIndex2).Cells("Number").Value.ToString)
                End If
        End Select
        ' Setting Handled makes the grid use SortResult instead of its default comparison.
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Sets strGLSource to "ARS010" first, so the returned account goes to ARS010qactAccount.
    ''' District and year are sent as two digits, and they also build the data name. For example
    ''' district 3 and year 24 give "AccountEntryList0324".
    ''' </summary>
    Private Sub ARS010qactAccount_RequestLookUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ARS010qactAccount.RequestLookUp

        strGLSource = "ARS010"

        GLLookupWrapper.DontReturnAcct = False
        GLLookupWrapper.SessionID = SessionID
        GLLookupWrapper.UserDI = String.Format("{0:00}", CInt(objDistrict.No))
        GLLookupWrapper.UserYR = String.Format("{0:00}", CInt(TELTANORClass.UserYear))
        GLLookupWrapper.UserSite = TELTANORClass.UserSite
        GLLookupWrapper.DATAName = "AccountEntryList" & String.Format("{0:00}", CInt(objDistrict.No)) & String.Format("{0:00}", CInt(TELTANORClass.UserYear))
        ' A nonzero InitLookup result means the lookup cannot start, so only a message is shown.
        If GLLookupWrapper.InitLookup <> 0 Then
            MsgBox("QSSGLAccountLookup is currently in use - Please close current QSSGLAccountLookup screen")
        Else
            GLLookupWrapper.ShowLookUp(ARS010qactAccount.Text)
            ' The worker is started only when it is idle, so a second lookup request does not
            ' start another run while one is active.
            If BackgroundWorker1.IsBusy <> True Then
                ' Show that the lookup is active, then start the asynchronous operation.
                tslAccountLookupActive.Visible = True
                BackgroundWorker1.RunWorkerAsync()
            End If
        End If
    End Sub
    ''' <summary>
    ''' BeginInvoke queues UpdateClipText on the form's UI thread, so this method can be called from
    ''' a non-UI thread. DoEvents then lets pending window messages run.
    ''' </summary>
    Private Sub UpdateAccountClass(ByVal clipText As String)
        Me.BeginInvoke(New UpdateAcctClassClipText(AddressOf Me.UpdateClipText), clipText)
        Application.DoEvents()
    End Sub
    ''' <summary>
    ''' Routes the returned account text by strGLSource. PseudoMode is switched off first so the
    ''' text is applied in the normal account mode, and any other source value is ignored.
    ''' </summary>
    Private Sub UpdateClipText(ByVal clipText As String)
        Select Case strGLSource
            Case "ARS010"
                If ARS010qactAccount.PseudoMode Then
                    ARS010qactAccount.ToggleAccountMode()
                End If
                ARS010qactAccount.ClipText = clipText
            Case "ARS020"
                If ARS020qactAccount.PseudoMode Then
                    ARS020qactAccount.ToggleAccountMode()
                End If

                ARS020qactAccount.ClipText = clipText
        End Select
    End Sub
    ''' <summary>
    ''' The Via Revenue and Via Reserve options apply only to XR, so they are enabled only while the
    ''' XR type is checked.
    ''' </summary>
    Private Sub ARS010chkTypeXR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ARS010chkTypeXR.CheckedChanged
        If ARS010chkTypeXR.Checked = True Then
            ARS010chkViaRevenue.Enabled = True
            ARS010chkViaReserve.Enabled = True
        Else
            ARS010chkViaRevenue.Enabled = False
            ARS010chkViaReserve.Enabled = False
        End If
    End Sub
    Private Sub GridOutputToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridOutputToolStripMenuItem.Click
        cmdCentral("GridOutput")
    End Sub
    ''' <summary>
    ''' The caption uses ApplicationFriendlyName, falling back to "GLAR" if building it throws. The
    ''' dialog is disposed explicitly because a form shown with ShowDialog is not disposed when it
    ''' closes.
    ''' </summary>
    Private Sub mnuSettings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSettings.Click
        Dim frm As New frmSettings1

        Try
            Call SetupFormCaption(frm, ApplicationFriendlyName, UserDiNo & " - " & UserDiName, "TELTANOR/OASIS")
        Catch ex As Exception
            Call SetupFormCaption(frm, "GLAR", UserDiNo & " - " & UserDiName, "TELTANOR/OASIS")
        End Try
        frm.ShowDialog()
        frm.Dispose()

    End Sub
    Private Sub ARS020qgrdPostRecs_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ARS020qgrdPostRecs.CellDoubleClick
        ChangePostReceipts(e.RowIndex)
    End Sub
    Private Sub ARS020qgrdPostRecs_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ARS020qgrdPostRecs.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.SuppressKeyPress = True
            ChangePostReceipts(ARS020qgrdPostRecs.GetCurrentRow)
        End If

    End Sub
    ''' <summary>
    ''' Row numbers are drawn the same way as on the ARS010 grid.
    ''' </summary>
    Private Sub ARS020qgrdPostRecs_RowPostPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles ARS020qgrdPostRecs.RowPostPaint
        Using b As New SolidBrush(ARS020qgrdPostRecs.RowHeadersDefaultCellStyle.ForeColor)
            e.Graphics.DrawString((Val(e.RowIndex.ToString(CultureInfo.CurrentUICulture)) + 1).ToString, e.InheritedRowStyle.Font, b, e.RowBounds.Location.X + 20, e.RowBounds.Location.Y + 4)
        End Using
    End Sub
    ''' <summary>
    ''' Uses the same sort scheme as the ARS010 grid, with the ARS020 column names and ties broken
    ''' on ARS020Number.
    ''' </summary>
    Private Sub ARS020qgrdPostRecs_SortCompare(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewSortCompareEventArgs) Handles ARS020qgrdPostRecs.SortCompare

        Select Case e.Column.Name
            Case "ARS020Date", "ARS020AuditDate"
                Dim Date1 As String = String.Format("{0:yyyyMMdd}", CDate(e.CellValue1.ToString))
                Dim Date2 As String = String.Format("{0:yyyyMMdd}", CDate(e.CellValue2.ToString))

                e.SortResult = String.Compare(Date1, Date2)

                If e.SortResult = 0 AndAlso e.Column.Name <> "ARS020Number" Then
                    e.SortResult = String.Compare(ARS020qgrdPostRecs.Rows(e.RowIndex1).Cells("ARS020Number").Value.ToString, ARS020qgrdPostRecs.Rows(e.RowIndex2).Cells("ARS020Number").Value.ToString)
                End If

            Case "ARS020Amount"
                Dim Amt1 As String = String.Format("{0:0000000000.00}", CDec(e.CellValue1.ToString))
                Dim Amt2 As String = String.Format("{0:0000000000.00}", CDec(e.CellValue2.ToString))

                e.SortResult = String.Compare(Amt1, Amt2)

                If e.SortResult = 0 AndAlso e.Column.Name <> "ARS020Number" Then
                    e.SortResult = String.Compare(ARS020qgrdPostRecs.Rows(e.RowIndex1).Cells("ARS020Number").Value.ToString, ARS020qgrdPostRecs.Rows(e.RowIndex2).Cells("ARS020Number").Value.ToString)
                End If
            Case Else
                e.SortResult = String.Compare(e.CellValue1.ToString, e.CellValue2.ToString)

                If e.SortResult = 0 AndAlso e.Column.Name <> "ARS020Number" Then
                    e.SortResult = String.Compare(ARS020qgrdPostRecs.Rows(e.RowIndex1).Cells("ARS020Number").Value.ToString, ARS020qgrdPostRecs.Rows(e.RowIndex2).Cells("ARS020Number").Value.ToString)
                End If
        End Select
        e.Handled = True
    End Sub
    ''' <summary>
    ''' Works like the ARS010 lookup but tags the source as "ARS020", so the result fills
    ''' ARS020qactAccount.
    ''' </summary>
    Private Sub ARS020qactAccount_RequestLookUp(ByVal sender As Object, ByVal e As System.EventArgs) Handles ARS020qactAccount.RequestLookUp

        strGLSource = "ARS020"

        GLLookupWrapper.DontReturnAcct = False
        GLLookupWrapper.SessionID = SessionID
        GLLookupWrapper.UserDI = String.Format("{0:00}", CInt(objDistrict.No))
        GLLookupWrapper.UserYR = String.Format("{0:00}", CInt(TELTANORClass.UserYear))
        GLLookupWrapper.UserSite = TELTANORClass.UserSite
        GLLookupWrapper.DATAName = "AccountEntryList" & String.Format("{0:00}", CInt(objDistrict.No)) & String.Format("{0:00}", CInt(TELTANORClass.UserYear))
        If GLLookupWrapper.InitLookup <> 0 Then
            MsgBox("QSSGLAccountLookup is currently in use - Please close current QSSGLAccountLookup screen")
        Else
            GLLookupWrapper.ShowLookUp(ARS020qactAccount.Text)
            If BackgroundWorker1.IsBusy <> True Then
                ' Show that the lookup is active, then start the asynchronous operation.
                tslAccountLookupActive.Visible = True
                BackgroundWorker1.RunWorkerAsync()
            End If
        End If
    End Sub
    ''' <summary>
    ''' The ARS020 Via Revenue and Via Reserve options are enabled only while the XR type is
    ''' checked, as on ARS010.
    ''' </summary>
    Private Sub ARS020chkTypeXR_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ARS020chkTypeXR.CheckedChanged

        If ARS020chkTypeXR.Checked = True Then
            ARS020chkViaRevenue.Enabled = True
            ARS020chkViaReserve.Enabled = True
        Else
            ARS020chkViaRevenue.Enabled = False
            ARS020chkViaReserve.Enabled = False
        End If
    End Sub
    Private Sub ARS010qgrdSetUp_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles ARS010qgrdSetUp.CellContentClick

    End Sub
    ''' <summary>
    ''' Opens one expected receivable for change straight from its number. The number must be
    ''' numeric; it is padded to six characters with "0" and written back to the box. A type must be
    ''' chosen, and AR01 is used when AR is checked, otherwise XR01.
    ''' </summary>
    Private Sub btnQuickARS01_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuickARS01.Click
        '-- search parameters
        '2nd parameter required to be minimum length, 3rd pad
        Dim ReceivableNumber As String = qtbQuickARS01.Text.Trim
        Dim Header As String

        If IsNumeric(ReceivableNumber) Then
            ReceivableNumber = GetFixedLengthString(ReceivableNumber, 6, "0"c, False)
            qtbQuickARS01.Text = ReceivableNumber
        Else
            DisplayStatus("Receivable Number is required")
            qtbQuickARS01.Focus()
            Exit Sub
        End If


        If optQuickAR01.Checked = False AndAlso optQuickXR01.Checked = False Then
            DisplayStatus("At least one type must be selected")
            optQuickAR01.Focus()
            Exit Sub
        End If


        ' The wait cursor and the disabled form block further input during the server round trip,
        ' and both are restored at the end.
        Cursor.Current = Cursors.WaitCursor
        If optQuickAR01.Checked = True Then
            Header = "AR01"
        Else
            Header = "XR01"
        End If


        Dim SearchParms As String = GetSearchParmsARS01(Header, ReceivableNumber)

        '-- change current state of buttons
        Me.Enabled = False

        ' ReDim without Preserve drops the earlier expected-receivable entries, leaving one empty
        ' element before the search.
        ReDim arrDARExpected010(0)
        booServerResponse = False
        QuickChange = True
        QuickType = Header
        QuickNum = ReceivableNumber

        ' Sends command "53"/"03" with subcode "01" for this screen; the quick search on ARS020
        ' uses "02".
        _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "53", "03", "01", "N", SearchParms))

        ' The result of ServerResponse is not checked, so the "Change" command and the row lookup
        ' run even if no reply arrived.
        Call ServerResponse(booServerResponse)

        cmdCentral("Change")

        ' GetGridRow finds the row matching QuickType and QuickNum. A negative result skips moving
        ' to and opening a row.
        Dim iRow As Integer = GetGridRow(QuickType, QuickNum)

        If iRow >= 0 Then
            ARS010qgrdSetUp.GoToRow(iRow)
            ChangeExpectedReceivables(iRow)
        End If

        ' The quick fields are cleared so they hold values only for the span of this quick search.
        QuickChange = False
        QuickType = ""
        QuickNum = ""

        Cursor.Current = Cursors.Default
        Me.Enabled = True

    End Sub
    ''' <summary>
    ''' Mirrors the ARS010 quick change for posted receipts, using AR02 or XR02, command subcode
    ''' "02", arrDARExpected020, ARS020qgrdPostRecs and ChangePostReceipts.
    ''' </summary>
    Private Sub btnQuickARS02_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnQuickARS02.Click
        '-- search parameters
        '2nd parameter required to be minimum length, 3rd pad
        Dim ReceivableNumber As String = qtbQuickARS02.Text.Trim

        If IsNumeric(ReceivableNumber) Then
            ReceivableNumber = GetFixedLengthString(ReceivableNumber, 6, "0"c, False)
            qtbQuickARS02.Text = ReceivableNumber
        Else
            DisplayStatus("Receivable Number is required")
            qtbQuickARS02.Focus()
            Exit Sub
        End If


        If optQuickAR02.Checked = False AndAlso optQuickXR02.Checked = False Then
            DisplayStatus("At least one type must be selected")
            optQuickAR02.Focus()
            Exit Sub
        End If

        Dim Header As String
        Dim SearchParms As String

        ' Here the form is disabled before the header and search parameters are built, and it is
        ' re-enabled at the end just as on ARS010.
        Cursor.Current = Cursors.WaitCursor
        '-- change current state of buttons
        Me.Enabled = False

        If optQuickAR02.Checked = True Then
            Header = "AR02"
        Else
            Header = "XR02"
        End If


        SearchParms = GetSearchParmsARS02(Header, ReceivableNumber)


        ReDim arrDARExpected020(0)
        booServerResponse = False
        QuickChange = True
        QuickNum = ReceivableNumber
        QuickType = Header


        _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "53", "03", "02", "N", SearchParms))

        ' As on ARS010, the reply is not checked before "Change" runs and the grid row is looked
        ' up.
        Call ServerResponse(booServerResponse)

        cmdCentral("Change")

        Dim iRow As Integer = GetGridRow(QuickType, QuickNum)

        If iRow >= 0 Then
            ARS020qgrdPostRecs.GoToRow(iRow)
            ChangePostReceipts(iRow)
        End If

        QuickChange = False
        QuickType = ""
        QuickNum = ""


        Cursor.Current = Cursors.Default
        Me.Enabled = True

    End Sub

#End Region

End Class
