' Validates and saves one receipt line of a posting screen, sends it to the server, and then
' updates the status text, running totals and controls. The XR radio button chooses which of two
' record types SaveData fills and which server command group it uses. cmdCentral routes the
' toolbar and menu commands. Save and Stay and Save and Exit call ValidateAllfields and then
' SaveData, and the two talk only through the shared booError and booValidRecord flags. MoveCursor
' walks the owner form's grid and reloads the chosen line through LoadParms. Totals are always
' rebuilt by UpdateTotals from the dictionary of received records for the current type.
Option Strict Off
Option Explicit On
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.Databases.GLDSYS
Imports [GET] = TELTANORSystem.TELTANORNetBase.GeneralEventsTraces
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.GUI.Controls

Partial Public Class frmPostReceipt
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Only one of the two records is filled from the screen; the other stays a new, empty
	''' instance.
	''' </summary>
	Private Sub SaveData()
		Dim aobjDARReceivedAdd As D_AR_RECEIVED = New D_AR_RECEIVED
		Dim aobjARReceivedAdd As AR_RECEIVED = New AR_RECEIVED
		Dim strPrevMsg As String = ""
		Dim acct As String = ""
		
		If rdoTypeXR.Checked Then
			With aobjDARReceivedAdd
				' The receipt number is padded to six digits, e.g. "42" becomes "000042"; text
				' that is not numeric makes CInt throw.
				.No = String.Format("{0:000000}", CInt(qtxtRecNum.Text))
				.DiNo = TELTANORClass.UserDiNo
				.YrNo = TELTANORClass.UserYear
				.RefDist = TELTANORClass.UserDiNo
				.RefYear = TELTANORClass.UserYear
				' Add sends sequence 0, while Change keeps the sequence of the record being edited
				' so the server can match it.
				If pStatein = OptionType.Add Then
					.SeqNo = 0
				Else
					.SeqNo = pobjDARReceived.SeqNo
				End If
				If rdoPartial.Checked Then .Kind = "P" Else .Kind = "F"
				If chkRevenue.Checked Then .PostType = "1" Else .PostType = "0"
				.Acctclass = qActAccount.ClipText
				acct = qActAccount.FormattedText
				' Tabs, CR and LF are removed and the result is trimmed, so "Fee" & vbCrLf is
				' saved as "Fee".
				.Desc = Trim(Replace(Replace(Replace(qtxtpDesc.Text & " ", vbTab, ""), vbCr, ""), vbLf, ""))
				
				.DateStamp = qdtepDate.DateOnScreen
				.DateEnt = AppDateCurFY.App_date
				
				.UseXrGlObFlag = ""
				' Object numbers are zero-padded to eight digits, e.g. "123" becomes "00000123".
				.GlOb = String.Format("{0:00000000}", CInt(qtxtRcvObject.Text))
				.DebitObjtFlag = ""
				.DebitObjt = COCASH
				.Amount = CDec(qmnypAmount.Text)
				' A blank over/under amount leaves ReconAmount at its default rather than failing
				' in CDbl.
				If qmnypOUAmount.Text.Trim <> "" Then
					.ReconAmount = CDbl(qmnypOUAmount.Text)
				End If
				.ReconOb = String.Format("{0:00000000}", CInt(qtxtpOUObject.Text))
				.Deposit = qnbrpDepositNo.Text
				.AuditId = ""
				.Filler = ""
				.Tag = Me.pobjDARReceived.Tag
			End With
		Else
			With aobjARReceivedAdd
				.PostType = ""
				' The third character of __ProgOptARSCTL is stored as the flag; "Y" takes the GL
				' object from the ArPost option, and anything else takes COARPOST.
				.UseXrGlObFlag = Mid(__ProgOptARSCTL, 3, 1)
				If Mid(__ProgOptARSCTL, 3, 1) = "Y" Then
					.GlOb = CoreRoutines.GetFixedLengthString(objCSSFOption.ArPost, 8, "0"c, False)
				Else
					.GlOb = CoreRoutines.GetFixedLengthString(COARPOST, 8, "0"c, False)
				End If
				' When booDebitFad is set, the debit object is the eight characters from position
				' 5 of __ProgOptARSCTL, flagged "1"; otherwise it is the cash object with a blank
				' flag.
				If booDebitFad Then
					.DebitObjtFlag = "1"
					.DebitObjt = CoreRoutines.GetFixedLengthString(Mid(__ProgOptARSCTL, 5, 8), 8, " "c, True)
				Else
					.DebitObjtFlag = ""
					.DebitObjt = CoreRoutines.GetFixedLengthString(COCASH, 8, " "c, True)
				End If
				.No = String.Format("{0:000000}", CInt(qtxtRecNum.Text))
				.DiNo = TELTANORClass.UserDiNo
				.YrNo = TELTANORClass.UserYear
				.RefDist = TELTANORClass.UserDiNo
				.RefYear = TELTANORClass.UserYear
				If pStatein = OptionType.Add Then
					.SeqNo = 0
				Else
					.SeqNo = pobjARReceived.SeqNo
				End If
				If rdoPartial.Checked Then .Kind = "P" Else .Kind = "F"
				.Acctclass = qActAccount.ClipText
				acct = qActAccount.FormattedText
				.Desc = Trim(StripChars(qtxtpDesc.Text, 9, 10, 13))
				.DateStamp = qdtepDate.DateOnScreen
				.DateEnt = AppDateCurFY.App_date
				.Amount = CDec(qmnypAmount.Text)
				If qmnypOUAmount.Text.Trim <> "" Then
					.ReconAmount = CDbl(qmnypOUAmount.Text)
				End If
				.ReconOb = String.Format("{0:00000000}", CInt(qtxtpOUObject.Text))
				.Deposit = qnbrpDepositNo.Text
				.AuditId = ""
				.Filler = ""
				.Tag = Me.pobjARReceived.Tag
			End With
		End If
		
		' This is cleared before sending so that ServerResponse reports only this command's reply.
		booServerResponse = False
		
		' Group "55" carries XR records and "56" the others; "02" adds and sends the new record
		' alone, while "03" changes and sends the old record followed by the new one.
		If rdoTypeXR.Checked Then
			If pStatein = OptionType.Add Then
				_MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "55", "02", "00", "N", aobjDARReceivedAdd.AsString(_MySocketProxy.ServerDataType)))
			Else
				_MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "55", "03", "00", "N", pobjDARReceived.AsString(_MySocketProxy.ServerDataType) & aobjDARReceivedAdd.AsString(_MySocketProxy.ServerDataType)))
			End If
		Else
			If pStatein = OptionType.Add Then
				_MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "56", "02", "00", "N", aobjARReceivedAdd.AsString(_MySocketProxy.ServerDataType)))
			Else
				_MySocketProxy.SendCommand(New ServerCommandInfo(_MySocketProxy.TaskInfo, "56", "03", "00", "N", pobjARReceived.AsString(_MySocketProxy.ServerDataType) & aobjARReceivedAdd.AsString(_MySocketProxy.ServerDataType)))
			End If
		End If
		If ServerResponse(booServerResponse) Then
			If booValidRecord Then
				If pStatein = OptionType.Change Then
					' A Change reply holds the message and the updated record separated by "|".
					' The record replaces the held copy so the audit label shows the server's
					' values.
					Dim reply() As String = Split(strRetMsg, "|")
					If pARTypein = "XR" Then
						pobjDARReceived = pobjDARReceived.FromString(reply(1), _MySocketProxy.ServerDataType)
					Else
						pobjARReceived = pobjARReceived.FromString(reply(1), _MySocketProxy.ServerDataType)
					End If
					' Audit time is padded to eight digits and its first four are shown as hours
					' and minutes, e.g. 9350000 becomes "09350000" and displays as "09:35".
					' The audit line comes from the record of this receipt's type.
					Dim objAudit As Object = pobjDARReceived
					If pARTypein <> "XR" Then objAudit = pobjARReceived
					Dim audittime As String = String.Format("{0:00000000}", objAudit.AuditTime)
					audittime = audittime.Substring(0, 2) & ":" & audittime.Substring(2, 2)
					lblAuditData.Text = "Audit Date: " & objAudit.AuditDate & "   Audit Time: " & audittime & "   Audit ID: " & objAudit.AuditId
					strRetMsg = reply(0)
					strPrevMsg = Trim(strRetMsg)
					DisplayStatus(strRetMsg)
				Else
					' The save message is kept so that a later over/under posting message can be
					' joined to it.
					strPrevMsg = Trim(strRetMsg)
					' An over/under posting runs only for an accrual Final with a nonzero
					' over/under amount. The code after the call relies on PostOverUnder to reset
					' strRetMsg and booValidRecord.
					If rdoTypeAccrual.Checked AndAlso aobjARReceivedAdd.Kind = "F" AndAlso aobjARReceivedAdd.ReconAmount <> 0 Then
						Dim AcctToAddTo As String = ""
						PostOverUnder("AR", aobjARReceivedAdd, AcctToAddTo)
						If Not booValidRecord Then
							' Balance errors 2 and 3 are matched on their exact padded text and
							' reworded with the account, e.g. "... Error: 2 - Receipt was
							' accepted, please add Account X into FY Y".
							If Trim(strRetMsg) = "Error occurred posting Balances : Error :         2" Then
								
								strRetMsg = Replace(Trim(strRetMsg), "Error :         2", "Error: 2") & " - Receipt was accepted, please add Account " & AcctToAddTo & " into FY " & TELTANORClass.UserYear
								
							ElseIf Trim(strRetMsg) = "Error occurred posting Balances : Error :         3" Then
								strRetMsg = Replace(Trim(strRetMsg), "Error :         3", "Error: 3") & " - Could not find the Account record " & AcctToAddTo
							End If
						Else
							strRetMsg = strRetMsg.Trim & " (" & AcctToAddTo & ")"
						End If
					End If
					' A missing or identical earlier message shows alone; an earlier one ending in
					' "." is joined with two spaces; any other gets ".  " added first.
					If strPrevMsg = "" OrElse Trim(strPrevMsg) = Trim(strRetMsg) Then
						DisplayStatus(strRetMsg)
					ElseIf strPrevMsg.EndsWith(".") Then
						DisplayStatus(strPrevMsg & "  " & strRetMsg)
					Else
						DisplayStatus(strPrevMsg & ".  " & Trim(strRetMsg))
					End If
				End If
			Else
				' A rejected record shows the formatted account before the server message. The
				' Exit leaves the list form, totals and line number untouched.
				DisplayStatus("[" & acct & "] " & strRetMsg)
				Exit Sub
			End If
		Else
			DisplayStatus("Timeout occurred Updating Record")
		End If
		
		' This runs after a successful save and also after a timeout.
		pfrmPostReceipts.ReturnPostReceipt(pStatein, aobjDARReceivedAdd)
		UpdateTotals()
		' In Change the saved line stays backed out of the totals, as LoadParms shows it, so the
		' over/under of a Final is what remains less this line.
		If pStatein = OptionType.Change Then
			Dim decLine As Decimal = If(pARTypein = "XR", pobjDARReceived.Amount, pobjARReceived.Amount)
			qmnyRecsToDate.Text = String.Format("{0:###,###,##0.00}", CDec(qmnyRecsToDate.Text) - decLine)
			qmnyRemaining.Text = String.Format("{0:###,###,##0.00}", CDec(qmnyRemaining.Text) + decLine)
		End If
		' A Final posting closes the receipt. The form moves to Inspect, where only Prev and Next
		' stay usable, and the owner's Add, Change and Delete are disabled.
		If rdoFinal.Checked Then
			If strPrevMsg = "" OrElse strPrevMsg = Trim(strRetMsg) Then
				DisplayStatus(Trim(strRetMsg) & ".  That was the final posting, switching to Inspect")
			ElseIf strPrevMsg.EndsWith(".") Then
				DisplayStatus(strPrevMsg & "  " & Trim(strRetMsg) & ".  That was the final posting, switching to Inspect")
			Else
				DisplayStatus(strPrevMsg & ".  " & Trim(strRetMsg) & ".  That was the final posting, switching to Inspect")
			End If
			pStatein = OptionType.Inspect
			tslOption.Text = "Inspect"
			qmnyRemaining.Text = ""
			tsbNext.Enabled = True
			mnuNext.Enabled = True
			tsbPrev.Enabled = True
			mnuPrev.Enabled = True
			tsbSaveandExit.Enabled = False
			mnuSaveandExit.Enabled = False
			tsbSaveandStay.Enabled = False
			mnuSaveandStay.Enabled = False
			rdoFinal.Enabled = False
			rdoPartial.Enabled = False
			qtxtpDesc.Enabled = False
			qdtepDate.Enabled = False
			qmnypAmount.Enabled = False
			qnbrpDepositNo.Enabled = False
			qtxtpOUObject.Enabled = False
			qmnypAmount.Editable = False
			qnbrpDepositNo.Editable = False
			qtxtpOUObject.Editable = False
			qtxtpDesc.Editable = False
			qdtepDate.Editable = False
			pfrmPostReceipts.tsbChange.Enabled = False
			pfrmPostReceipts.mnuChange.Enabled = False
			pfrmPostReceipts.tsbDelete.Enabled = False
			pfrmPostReceipts.mnuDelete.Enabled = False
			pfrmPostReceipts.tsbAdd.Enabled = False
			pfrmPostReceipts.mnuAdd.Enabled = False
			pfrmPostReceipts.tslOption.Text = "Inspect"
			
			' This returns early, so the Add-mode clear and line increment below are skipped.
			Exit Sub
		End If
		If pStatein = OptionType.Add Then
			ClearDisplay()
			' The next line number follows on, e.g. "3" becomes "4".
			qtxtpLineNo.Text = CStr(CInt(qtxtpLineNo.Text) + 1)
		End If
		' The reply is shown again only when the server answered and accepted the record.
		If booServerResponse AndAlso booValidRecord Then DisplayStatus(strRetMsg)
		
	End Sub
	''' <summary>
	''' Sums Amount over every received record of the current type, then takes that sum from the
	''' expected amount. For example, an expected 1,000.00 with receipts of 250 and 300 gives 550.00
	''' to date and 450.00 remaining. An empty dictionary gives 0.00 to date and the full amount
	''' remaining.
	''' </summary>
	Friend Sub UpdateTotals()
		Dim decTotalRecsAmount As Decimal
		If pARTypein = "XR" Then
			For Each de As KeyValuePair(Of String, D_AR_RECEIVED) In dctDARReceived
				decTotalRecsAmount = decTotalRecsAmount + de.Value.Amount
			Next
		Else
			For Each de As KeyValuePair(Of String, AR_RECEIVED) In dctARReceived
				decTotalRecsAmount = decTotalRecsAmount + de.Value.Amount
			Next
		End If
		qmnyRecsToDate.Text = String.Format("{0:###,###,##0.00}", decTotalRecsAmount)
		decTotalRecsAmount = CDec(qmnyAmount.Text) - decTotalRecsAmount
		qmnyRemaining.Text = String.Format("{0:###,###,##0.00}", decTotalRecsAmount)
		
	End Sub
	''' <summary>
	''' Runs the checks in order and stops at the first failure: date, then amount, then for a Final
	''' the over/under amount and object. The result is left in booError.
	''' </summary>
	Private Sub ValidateAllfields()
		Dim strPrevMsg As String = ""
		
		booError = False
		' Both fiscal-year bounds are inclusive, and Or evaluates both comparisons.
		If qdtepDate.DateOnScreen < AppDateCurFY.fy_date_beg Or qdtepDate.DateOnScreen > AppDateCurFY.fy_date_end Then
			booError = True
			DisplayStatus("Date needs to be within the fiscal year")
			qdtepDate.Focus()
		End If
		If Not booError Then
			' CheckNumeric returns True on error, and the allowed range is ±999,999,999.99.
			booError = CheckNumeric(tslStatus, qmnypAmount.Text, -999999999.99D, 999999999.99D, False, "Amount")
			If booError Then
				qmnypAmount.Focus()
			Else
				If rdoFinal.Checked Then
					If qmnypAmount.Text.Trim <> "" Then
						' A blank remaining amount counts as zero.
						If qmnyRemaining.Text.Trim = "" Then qmnyRemaining.Text = "0.00"
						qmnypAmount.Text = String.Format("{0:##,###,##0.00}", CDec(qmnypAmount.Text))
						If qmnypAmount.Text.Trim <> "" Then
							If pStatein = OptionType.Add Then
								' Over/under is remaining minus this amount, e.g. 450.00 - 400.00
								' = 50.00, and 450.00 - 500.00 = -50.00.
								Dim decOverUnder As Decimal = CDec(qmnyRemaining.Text) - CDec(qmnypAmount.Text)
								qmnypOUAmount.Text = String.Format("{0:##,###,##0.00}", decOverUnder)
							ElseIf pStatein = OptionType.Change Then
								Dim decRemaining As Decimal
								' TryParse leaves 0 when the remaining text won't parse, so Change
								' never throws here.
								Call Decimal.TryParse(qmnyRemaining.Text, decRemaining)
								Dim decNewAmount As Decimal = CDec(qmnypAmount.Text)
								Dim decOverUnder As Decimal = decRemaining - decNewAmount
								qmnypOUAmount.Text = String.Format("{0:##,###,##0.00}", decOverUnder)
							End If
						End If
					End If
				End If
			End If
			
		End If
		If Not booError Then
			If rdoFinal.Checked Then
				' The mandatory result stays in booError unless a later branch sets it to True.
				booError = CheckMandatory(tslStatus, qtxtpOUObject.Text, "")
				
				' On failure, strPrevMsg holds CheckObject's reason and the label is cleared.
				If Not CheckObject(qtxtpOUObject.Text, objDistrict, strPrevMsg) Then
					booError = True
					DisplayStatus("Invalid Over/Und. Object: " & strPrevMsg)
					lblOUObject.Text = ""
					qtxtpOUObject.Focus()
					Exit Sub
				ElseIf objCAFieldDef.GlType = "CT" Or objCAFieldDef.GlType = "CA" Then 
					booError = True
					DisplayStatus("Over/Und. Object cannot be a Cash or Control Object")
					qtxtpOUObject.Focus()
					Exit Sub
				ElseIf qtxtpOUObject.Text = COREVCTL Then 
					booError = True
					DisplayStatus("Over/Und. Object (" & COREVCTL & " - G/L Est.Inc.) may not be Cash, G/L Approp., G/L Est.Inc., G/L Inc.Ctrl., G/L Exp.Ctrl.!")
					qtxtpOUObject.Focus()
					Exit Sub
				ElseIf qtxtpOUObject.Text = COEXPCTL Then 
					booError = True
					DisplayStatus("Over/Und. Object (" & COEXPCTL & " - G/L Exp.Ctrl.) may not be Cash, G/L Approp., G/L Est.Inc., G/L Inc.Ctrl., G/L Exp.Ctrl.!")
					qtxtpOUObject.Focus()
					Exit Sub
				ElseIf qtxtpOUObject.Text = COINCCTL Then 
					booError = True
					DisplayStatus("Over/Und. Object (" & COINCCTL & " - G/L Inc.Ctrl.) may not be Cash, G/L Approp., G/L Est.Inc., G/L Inc.Ctrl., G/L Exp.Ctrl.!")
					qtxtpOUObject.Focus()
					Exit Sub
				ElseIf qtxtpOUObject.Text = COAPPCTL Then 
					booError = True
					DisplayStatus("Over/Und. Object (" & COAPPCTL & " - G/L Approp.) may not be Cash, G/L Approp., G/L Est.Inc., G/L Inc.Ctrl., G/L Exp.Ctrl.!")
					qtxtpOUObject.Focus()
					Exit Sub
				ElseIf qtxtpOUObject.Text = COCASH Then 
					booError = True
					DisplayStatus("Over/Und. Object (" & COCASH & " - Cash) may not be Cash, G/L Approp., G/L Est.Inc., G/L Inc.Ctrl., G/L Exp.Ctrl.!")
					qtxtpOUObject.Focus()
					Exit Sub
				Else
					lblOUObject.Text = objCAFieldDef.Name
				End If
				
			Else
				' A Partial has no over/under, so the object is reset to zero in strObjFormat.
				qtxtpOUObject.Text = String.Format(strObjFormat, CInt("00000000"))
				lblOUObject.Text = ""
				
			End If
		End If
		
	End Sub
	''' <summary>
	''' blnIsCommandRunning blocks re-entry while a command is still running, e.g. a second click
	''' during a message box. Unknown command names do nothing.
	''' </summary>
	Private Sub cmdCentral(ByVal strCommand As String)
		
		If blnIsCommandRunning Then Exit Sub
		blnIsCommandRunning = True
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
		blnIsCommandRunning = False
		
	End Sub
	Private Sub cmdPrintScreen()
		
		Call TELTANORFormPrinter.PrintForm(Me, True, True)
		DisplayStatus("Screen print has been routed to local printer")
	End Sub
	''' <summary>
	''' IsDirty is cleared only when the server accepted the record.
	''' </summary>
	Private Sub cmdSaveandStay()
		
		booError = False
		ValidateAllfields()
		If Not booError Then
			SaveData()
			If booValidRecord Then IsDirty = False
		End If
		
	End Sub
	''' <summary>
	''' The form closes only after an accepted save, so a failed save leaves the entry open.
	''' </summary>
	Private Sub cmdSaveandExit()
		
		booError = False
		ValidateAllfields()
		If Not booError Then
			SaveData()
			If booValidRecord Then
				IsDirty = False
				cmdCancel()
			End If
		End If
		
	End Sub
	Private Sub cmdCancel()
		
		Me.Close()
		
	End Sub
	''' <summary>
	''' Answering No to the prompt discards the edits. Movement wraps around: with five rows, Prev
	''' from row 0 goes to row 4 and Next from row 4 goes to row 0.
	''' </summary>
	Private Sub MoveCursor(ByRef StrDir As String)
		pfrmPostReceipts = CType(Me.Owner, frmPostReceipts)
		
		StatusBarClearMsg(tslStatus)
		StatusBarClearMsg(EntryPoint._frmMain.tslStatus)
		
		Dim lngRow As Integer
		Dim lngMax As Integer
		Dim newRow As Integer
		Dim strRecKey As String
		Dim intRecKey As Integer
		
		Dim booContinue As Boolean
		If IsDirty Then
			If MsgBox("The data on this form has been changed." & vbCrLf & "Do you want to return and save your changes?", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
				booContinue = True
			Else
				booContinue = False
			End If
		Else
			booContinue = True
		End If
		
		If booContinue Then
			IsDirty = False
			ClearDisplay()
			lngRow = pfrmPostReceipts.qgrdPostRecs.GetCurrentRow
			lngMax = pfrmPostReceipts.qgrdPostRecs.GetTotalRows - 1
			
			If StrDir = "Prev" Then
				If lngRow = 0 Then
					newRow = lngMax
				Else
					newRow = lngRow - 1
				End If
			Else
				If lngRow = lngMax Then
					newRow = 0
				Else
					newRow = lngRow + 1
				End If
			End If
			
			pfrmPostReceipts.qgrdPostRecs.GoToRow(newRow)
			' The index column holds the dictionary key. AR looks it up through CInt, so "007"
			' becomes "7", while XR uses the cell text as it is.
			intRecKey = CInt(pfrmPostReceipts.qgrdPostRecs.GetCellValue(C_GPRS_ARR_INDEX, newRow))
			strRecKey = CStr(pfrmPostReceipts.qgrdPostRecs.GetCellValue(C_GPRS_ARR_INDEX, newRow))
			
			' Full totals from the receipts, which LoadParms backs the line out of in Change.
			UpdateTotals()
			Select Case pARTypein
				Case "AR"
					' The flag passed before the record tells LoadParms whether the new row is the
					' last one.
					LoadParms(pStatein, pARTypein, newRow.ToString, pobjDARExpected, Nothing, qmnyRecsToDate.Text, qmnyRemaining.Text, newRow = lngMax, dctARReceived(intRecKey.ToString), strRecKey)
				Case "XR"
					LoadParms(pStatein, pARTypein, newRow.ToString, pobjDARExpected, dctDARReceived(strRecKey), qmnyRecsToDate.Text, qmnyRemaining.Text, newRow = lngMax, Nothing, strRecKey)
			End Select
			pfrmPostReceipts.qgrdPostRecs.TopDisplayRow(newRow)
		End If
		
	End Sub
	''' <summary>
	''' Settings are saved first. Answering Yes cancels the close so the user can go back and save.
	''' </summary>
	Private Sub frmPostReceipt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
		SaveSettings()
		If IsDirty Then
			If MsgBox("The data on this form has been changed." & vbCrLf & "Do you want to return and save your changes?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
				e.Cancel = True
			Else
				IsDirty = False
			End If
		End If
		' Unless the user chose to return, the form closes even when a field's Validating refused
		' its value (a blank over/under object on a partial receipt does), which cancels the close.
		If Not IsDirty Then e.Cancel = False
		
	End Sub
End Class
