' The receipts window: lists the receipts posted against one expected receivable and opens the
' receipt detail (frmPostReceipt) to add, change or inspect them.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.GLDSYS
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Partial Public Class frmPostReceipts
    Inherits System.Windows.Forms.Form

    Private pARTypein As String
    Private pobjDARExpected As D_AR_EXPECTED
    Private pintRowIn As Integer
    Private strObjFormat As String

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Takes the receivable to post against. tmpFormType is "AR" or "XR"; intRowIn is the receipt row
    ''' made current once the list is shown. QuickChange only says that frmMain opened the window from
    ''' its quick search; the list needs nothing from it.
    ''' </summary>
    Friend Sub LoadParms(ByVal tmpFormType As String, ByVal ExpectedSearchInfo As D_AR_EXPECTED, ByVal intRowIn As Integer, ByVal QuickChange As Boolean)
        pARTypein = tmpFormType
        pobjDARExpected = ExpectedSearchInfo
        pintRowIn = intRowIn

        txtRecNum.Text = ExpectedSearchInfo.No
        txtType.Text = tmpFormType
        txtDesc.Text = ExpectedSearchInfo.Desc
        txtAmount.Text = Format(ExpectedSearchInfo.Amount, "#,##0.00")
    End Sub

    Private Sub frmPostReceipts_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        CoreRoutines.SetupFormCaption(Me, "GLAR - Post Receipts", TELTANORClass.UserDiNo & " - " & TELTANORClass.UserDiName, "TELTANOR/OASIS")
        ' The over/under object is shown as wide as the district's object field, as in the detail.
        strObjFormat = "{0:" & New String("0"c, objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1)) & "}"
        SetCommandState()
        LoadReceipts()
    End Sub

    Private Sub frmPostReceipts_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If pintRowIn >= 0 AndAlso pintRowIn < qgrdPostRecs.GetTotalRows Then qgrdPostRecs.GoToRow(pintRowIn)
    End Sub

    ''' <summary>
    ''' The commands follow the user's rights for receipts: ARS021 for XR receivables, ARS020 for
    ''' accrual (AR) ones. Add, change and delete also need write access.
    ''' </summary>
    Private Sub SetCommandState()
        Dim canAdd As Boolean
        Dim canChange As Boolean
        Dim canDelete As Boolean
        Dim canInspect As Boolean

        If pARTypein = "XR" Then
            _frmMain.CanAddARS(, , , canAdd)
            _frmMain.CanChangeARS(, , , canChange)
            _frmMain.CanDeleteARS(, , , canDelete)
            _frmMain.CanInspectARS(, , , canInspect)
        Else
            _frmMain.CanAddARS(, , canAdd)
            _frmMain.CanChangeARS(, , canChange)
            _frmMain.CanDeleteARS(, , canDelete)
            _frmMain.CanInspectARS(, , canInspect)
        End If
        If Not TELTANORGlobal.GlobalWriteAccess Then
            canAdd = False
            canChange = False
            canDelete = False
        End If

        tsbAdd.Enabled = canAdd
        mnuAdd.Enabled = canAdd
        tsbChange.Enabled = canChange
        mnuChange.Enabled = canChange
        tsbDelete.Enabled = canDelete
        mnuDelete.Enabled = canDelete
        tsbInspect.Enabled = canInspect
        mnuInspect.Enabled = canInspect
    End Sub

    ''' <summary>
    ''' Asks the server for the receivable's receipts: 55/01 for XR, 56/01 for AR, with the
    ''' receivable's district, year and number as data (e.g. "0526000123"). The reply handlers in
    ''' modProcessCommand fill dctDARReceived / dctARReceived; each entry becomes one grid row whose
    ''' ARR_INDEX cell holds its dictionary key. The totals are worked out from the same entries.
    ''' </summary>
    Private Sub LoadReceipts()
        Dim strKey As String = pobjDARExpected.DiNo & pobjDARExpected.YrNo & pobjDARExpected.No
        Dim decRecsToDate As Decimal = 0D
        Dim booFinal As Boolean = False

        qgrdPostRecs.ClearGrid()
        booServerResponse = False
        If pARTypein = "XR" Then
            dctDARReceived.Clear()
            _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "55", "01", "00", "N", strKey))
        Else
            dctARReceived.Clear()
            _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "56", "01", "00", "N", strKey))
        End If
        ServerResponse(booServerResponse)
        If Not booValidRecord Then
            StatusBarSetMSG(tslStatus, "Unable to retrieve the receipts of " & pARTypein & " " & pobjDARExpected.No)
        End If

        If pARTypein = "XR" Then
            For Each de As KeyValuePair(Of String, D_AR_RECEIVED) In dctDARReceived
                AddReceiptRow(de.Key, de.Value)
                decRecsToDate = decRecsToDate + de.Value.Amount
                booFinal = booFinal OrElse de.Value.Kind = "F"
            Next
        Else
            For Each de As KeyValuePair(Of String, AR_RECEIVED) In dctARReceived
                AddReceiptRow(de.Key, de.Value)
                decRecsToDate = decRecsToDate + de.Value.Amount
                booFinal = booFinal OrElse de.Value.Kind = "F"
            Next
        End If

        txtRecsToDate.Text = String.Format("{0:###,###,##0.00}", decRecsToDate)
        txtRemaining.Text = String.Format("{0:###,###,##0.00}", pobjDARExpected.Amount - decRecsToDate)

        ' A final receipt closes the receivable, as the detail window does after posting one.
        If booFinal Then
            tsbAdd.Enabled = False
            mnuAdd.Enabled = False
            tsbChange.Enabled = False
            mnuChange.Enabled = False
            tsbDelete.Enabled = False
            mnuDelete.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One receipt as a grid row. D_AR_RECEIVED and AR_RECEIVED have the same members, so the
    ''' record is read late-bound.
    ''' </summary>
    Private Sub AddReceiptRow(ByVal strKey As String, ByVal objReceived As Object)
        Dim Columns() As String
        ReDim Columns(C_GPRS_ARR_INDEX)

        Columns(C_GPRS_DATE) = Format(objReceived.DateStamp, "MM/dd/yyyy")
        Columns(C_GPRS_PF) = objReceived.Kind
        Columns(C_GPRS_DESC) = objReceived.Desc
        Columns(C_GPRS_AMOUNT_REC) = Format(objReceived.Amount, "##,###,##0.00")
        Columns(C_GPRS_OU_AMOUNT) = Format(objReceived.ReconAmount, "##,###,##0.00")
        ' A partial receipt carries object 0, shown blank.
        If Val(objReceived.ReconOb) = 0 Then
            Columns(C_GPRS_OU_OBJECT) = ""
        Else
            Columns(C_GPRS_OU_OBJECT) = String.Format(strObjFormat, CInt(objReceived.ReconOb))
        End If
        Columns(C_GPRS_DEPOSIT_NO) = objReceived.Deposit
        Columns(C_GPRS_AUDIT_DATE) = Format(objReceived.AuditDate, "MM/dd/yyyy")
        Columns(C_GPRS_AUDIT_ID) = objReceived.AuditId
        Columns(C_GPRS_ARR_INDEX) = strKey

        qgrdPostRecs.AddRow(Columns)
    End Sub

    Private Sub cmdCentral(ByVal strCommand As String)
        StatusBarClearMsg(tslStatus)
        Select Case strCommand
            Case "Add"
                OpenReceipt(OptionType.Add)
            Case "Change"
                OpenReceipt(OptionType.Change)
            Case "Inspect"
                OpenReceipt(OptionType.Inspect)
            Case "Delete"
                DeleteReceipt()
            Case "Exit"
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Opens the receipt detail as a dialog of this window, which it works through as pfrmPostReceipts. A new
    ''' receipt gets the line after the last one; otherwise the selected row's receipt is handed on
    ''' with its dictionary key.
    ''' </summary>
    Private Sub OpenReceipt(ByVal modein As OptionType)
        Dim intRow As Integer
        Dim intLastRow As Integer = qgrdPostRecs.GetTotalRows - 1
        Dim strKey As String = ""
        Dim objDARReceived As New D_AR_RECEIVED
        Dim objARReceived As New AR_RECEIVED

        If modein = OptionType.Add Then
            intRow = intLastRow + 1
        Else
            intRow = qgrdPostRecs.GetCurrentRow
            If intRow < 0 Then
                StatusBarSetMSG(tslStatus, "Please select a receipt")
                Exit Sub
            End If
            strKey = CStr(qgrdPostRecs.GetCellValue(C_GPRS_ARR_INDEX, intRow))
            If pARTypein = "XR" Then
                objDARReceived = dctDARReceived(strKey)
            Else
                objARReceived = dctARReceived(strKey)
            End If
        End If

        tslOption.Text = modein.ToString
        Dim frmDetail As New frmPostReceipt
        frmDetail.pfrmPostReceipts = Me
        frmDetail.LoadParms(modein, pARTypein, CStr(intRow), pobjDARExpected, objDARReceived, txtRecsToDate.Text, txtRemaining.Text, intRow >= intLastRow, objARReceived, strKey)
        frmDetail.ShowDialog(Me)
        frmDetail.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected receipt after confirmation: 55/04 (XR) or 56/04 (AR) with the receipt
    ''' as it was loaded, so the server can find the stored line. The list is then fetched again.
    ''' </summary>
    Private Sub DeleteReceipt()
        Dim intRow As Integer = qgrdPostRecs.GetCurrentRow
        Dim strKey As String

        If intRow < 0 Then
            StatusBarSetMSG(tslStatus, "Please select a receipt")
            Exit Sub
        End If
        strKey = CStr(qgrdPostRecs.GetCellValue(C_GPRS_ARR_INDEX, intRow))

        If MsgBox("Delete receipt line " & (intRow + 1) & " of " & pARTypein & " " & pobjDARExpected.No & "?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "Delete Record?") = MsgBoxResult.Yes Then
            booServerResponse = False
            If pARTypein = "XR" Then
                _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "55", "04", "00", "N", dctDARReceived(strKey).AsString(_MySocketProxy.ServerDataType)))
            Else
                _MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "56", "04", "00", "N", dctARReceived(strKey).AsString(_MySocketProxy.ServerDataType)))
            End If
            ServerResponse(booServerResponse)
            If booValidRecord Then
                LoadReceipts()
                StatusBarSetMSG(tslStatus, strRetMsg)
                If qgrdPostRecs.GetTotalRows > 0 Then qgrdPostRecs.GoToRow(Math.Min(intRow, qgrdPostRecs.GetTotalRows - 1))
            Else
                StatusBarSetMSG(tslStatus, "Error occurred attempting delete: " & strRetMsg)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Called by the detail after it saved a receipt. The list and totals are fetched again and the
    ''' current row stays on the receipt just saved (the new last line after an add), so the detail's
    ''' Prev and Next carry on from there.
    ''' </summary>
    Friend Sub ReturnPostReceipt(ByVal pStatein As OptionType, ByVal aobjDARReceivedAdd As D_AR_RECEIVED)
        Dim intRow As Integer = qgrdPostRecs.GetCurrentRow

        LoadReceipts()
        If pStatein = OptionType.Add Then intRow = qgrdPostRecs.GetTotalRows - 1
        If intRow >= 0 AndAlso intRow < qgrdPostRecs.GetTotalRows Then qgrdPostRecs.GoToRow(intRow)
    End Sub

    Private Sub tsMain_ItemClicked(sender As Object, e As ToolStripItemClickedEventArgs) Handles tsMain.ItemClicked
        cmdCentral(e.ClickedItem.Text)
    End Sub

    Private Sub mnuCommand_Click(sender As Object, e As EventArgs) Handles mnuAdd.Click, mnuChange.Click, mnuInspect.Click, mnuDelete.Click, mnuExit.Click
        cmdCentral(CType(sender, ToolStripMenuItem).Text)
    End Sub

    ''' <summary>
    ''' A double-click opens the receipt for change when the user may change it, else for
    ''' inspection.
    ''' </summary>
    Private Sub qgrdPostRecs_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles qgrdPostRecs.CellDoubleClick
        If e.RowIndex < 0 Then Exit Sub
        If tsbChange.Enabled Then
            cmdCentral("Change")
        ElseIf tsbInspect.Enabled Then
            cmdCentral("Inspect")
        End If
    End Sub

End Class
