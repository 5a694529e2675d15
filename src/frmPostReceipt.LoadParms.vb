' Fills the receipt-posting form from an expected receivable and one received line, posts an
' over/under amount to a balance record on the server, and copies a D_AR_RECEIVED into an
' AR_RECEIVED. An AR type of "XR" makes every branch read the D_AR_RECEIVED argument; any other
' type reads the AR_RECEIVED argument. LoadParms sets tmpDistrict and strObjFormat, which
' PostOverUnder and the object fields depend on, so it must run before a post. LoadParms also sets
' control states for Add, Change and Inspect, and picks the label for the funds-awaiting-deposit
' debit. PostOverUnder sends its record as three ordered server commands and waits for one reply.
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures
Imports TELTANORSystem.GlobalRoutines
Imports TELTANORSystem.Databases.GLDSYS
Imports TELTANORSystem.Databases
Imports TELTANORSystem.GUI.ActiveMasterController
Imports TELTANORSystem.GUI.Controls.TELTANORDialogs
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Partial Public Class frmPostReceipt
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Loads every field for one receipt line, then clears IsDirty. The district lookup needs an
    ''' entry keyed by UserDiNo &amp; UserYear. tmpDistrict.ObjectLoc is treated as 1-based, so it
    ''' must be at least 1. In the non-QDBI path, strLineIn must convert to an Integer.
    ''' </summary>
    Friend Sub LoadParms(ByVal modein As Declarations.OptionType, ByVal ARTypein As String, ByVal strLineIn As String, ByVal objDARExpected As D_AR_EXPECTED, ByVal objDARReceived As D_AR_RECEIVED, ByVal strRecstoDate As String, ByVal strRemaining As String, ByVal bLastLine As Boolean, ByVal objARReceived As AR_RECEIVED, ByVal DictionaryKey As String)

        pobjDARExpected = objDARExpected
        pobjDARReceived = objDARReceived
        pobjARReceived = objARReceived
        _dictionaryKey = DictionaryKey

        ' pStatein, not modein, drives the later Select that enables controls and fills the
        ' payment fields.
        pStatein = modein
        lblOUObject.Text = ""
        'Record option selected in toolstrip
        Select Case modein
            Case Declarations.OptionType.Add
                tslOption.Text = "Add"
            Case Declarations.OptionType.Change
                tslOption.Text = "Change"
            Case Declarations.OptionType.Inspect
                tslOption.Text = "Inspect"
        End Select

        pARTypein = ARTypein
        Dim strKey As String = UserDiNo & UserYear
        tmpDistrict = dctDistrict.Item(strKey)
        ' Builds a zero-padded mask from the length of the object segment of the account. For a
        ' length of 4, the mask is "0000" and strObjFormat becomes "{0:0000}", so 12 displays as
        ' "0012".
        strObjFormat = New String("0"c, tmpDistrict.AcFieldLen(tmpDistrict.ObjectLoc - 1))
        strObjFormat = "{0:" & strObjFormat & "}"

        ' Keeps the typed over/under object no longer than the object segment it is later written
        ' into.
        qtxtpOUObject.MaxLength = tmpDistrict.AcFieldLen(tmpDistrict.ObjectLoc - 1)
        SetUpAccountClass(qActAccount, tmpDistrict)

        ' Each company value goes through CInt before formatting, so a value that is not numeric
        ' throws here rather than producing a bad label.
        GLBeg = String.Format(strObjFormat, CInt(GetCoValue(UserDiNo, UserYear, "GLBEG")))
        GLEnd = String.Format(strObjFormat, CInt(GetCoValue(UserDiNo, UserYear, "GLEND")))
        ARObjt = String.Format(strObjFormat, CInt(GetCoValue(UserDiNo, UserYear, "FUNDBAL")))
        qtxtRecNum.Text = objDARExpected.No

        qActAccount.ClipText = objDARExpected.Acctclass

        qtxtDesc.Text = objDARExpected.Desc
        qmnyAmount.Text = Format(objDARExpected.Amount, "#,##0.00")
        ' On a QDBI server the line number is the stored SeqNo of the received record. Otherwise
        ' it is the next number after strLineIn, so "3" shows as 4.
        If pARTypein = "XR" Then
            rdoTypeXR.Checked = True
            rdoTypeAccrual.Checked = False
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                qtxtpLineNo.Text = objDARReceived.SeqNo.ToString
            Else
                qtxtpLineNo.Text = CInt(strLineIn) + 1
            End If
        Else
            rdoTypeAccrual.Checked = True
            rdoTypeXR.Checked = False
            If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then
                qtxtpLineNo.Text = objARReceived.SeqNo.ToString
            Else
                qtxtpLineNo.Text = CInt(strLineIn) + 1
            End If
        End If
        qmnyRemaining.Text = strRemaining
        qmnyRecsToDate.Text = strRecstoDate
        qActAccount.ClipText = objDARExpected.Acctclass
        qtxtPO.Text = objDARExpected.Po
        qtxtReference.Text = objDARExpected.Reference
        qtxtvendor.Text = objDARExpected.Vendor
        qdtedate.Value = objDARExpected.DateStamp
        qdtedate.Enabled = False
        qdtedate.Editable = False
        ' Only a Kind of exactly "1" checks Revenue; any other value, blank included, leaves it
        ' clear.
        If objDARExpected.Kind = "1" Then
            chkRevenue.Checked = True
        Else
            chkRevenue.Checked = False
        End If
        qtxtRcvObject.Text = String.Format(strObjFormat, CInt(objDARExpected.GlOb))

        Dim strAuditTime As String = ""
        If pARTypein = "XR" Then
            ' Pads AuditTime to eight digits, then joins the first two digits to the next two with
            ' a colon. For example, 9301500 becomes "09301500", which shows as "09:30".
            strAuditTime = String.Format("{0:00000000}", objDARReceived.AuditTime)
            strAuditTime = strAuditTime.Substring(0, 2) & ":" & strAuditTime.Substring(2, 2)
            ' Add mode shows a single space instead of audit data.
            If pStatein <> Declarations.OptionType.Add Then
                lblAuditData.Text = "Audit Date: " & objDARReceived.AuditDate & "   Audit Time: " & strAuditTime & "   Audit ID: " & objDARReceived.AuditId
            Else
                lblAuditData.Text = " "
            End If
        Else
            strAuditTime = String.Format("{0:00000000}", objARReceived.AuditTime)
            strAuditTime = strAuditTime.Substring(0, 2) & ":" & strAuditTime.Substring(2, 2)
            If pStatein <> Declarations.OptionType.Add Then
                lblAuditData.Text = "Audit Date: " & objARReceived.AuditDate & "   Audit Time: " & strAuditTime & "   Audit ID: " & objARReceived.AuditId
            Else
                lblAuditData.Text = " "
            End If
        End If

        Select Case pStatein
            ' Change mode enables navigation, saving and all payment fields. Final can be picked
            ' only when bLastLine is true.
            Case Declarations.OptionType.Change
                tsbNext.Enabled = True
                mnuNext.Enabled = True
                tsbPrev.Enabled = True
                mnuPrev.Enabled = True
                tsbSaveandExit.Enabled = True
                mnuSaveandExit.Enabled = True
                tsbSaveandStay.Enabled = True
                mnuSaveandStay.Enabled = True
                rdoFinal.Enabled = bLastLine
                rdoPartial.Enabled = True
                qmnypAmount.Enabled = True
                qnbrpDepositNo.Enabled = True
                qtxtpOUObject.Enabled = True
                qtxtpDesc.Enabled = True
                qdtepDate.Enabled = True
                qmnypAmount.Editable = True
                qnbrpDepositNo.Editable = True
                qtxtpOUObject.Editable = True
                qtxtpDesc.Editable = True
                qdtepDate.Editable = True
                If pARTypein = "XR" Then
                    ' A line counts as final if its Kind is "F", if it has a nonzero recon amount,
                    ' or if its ReconOb reads as nonzero. Val yields 0 for a blank or non-numeric
                    ' ReconOb, so such a value does not force Final.
                    If objDARReceived.Kind = "F" Or _
                       objDARReceived.ReconAmount <> 0 Or _
                       CInt(Val(objDARReceived.ReconOb)) <> 0 Then
                        rdoFinal.Checked = True
                        rdoPartial.Checked = False
                    Else
                        rdoPartial.Checked = True
                        rdoFinal.Checked = False
                    End If
                    qmnypAmount.Text = Format(objDARReceived.Amount, "#,##0.00")
                    ' Takes this line's own amount back out of the totals so the user can re-enter
                    ' it. With an expected amount of 1000, 600 received to date, and 200 on this
                    ' line, Remaining shows 600 and Received to Date shows 400. strRecstoDate must
                    ' convert to Decimal.
                    qmnyRemaining.Text = (objDARExpected.Amount - CDbl(Convert.ToDecimal(strRecstoDate)) + CDbl(objDARReceived.Amount)).ToString
                    qmnyRecsToDate.Text = Decimal.Subtract(Convert.ToDecimal(strRecstoDate), objDARReceived.Amount).ToString
                    qnbrpDepositNo.Text = objDARReceived.Deposit
                    ' A ReconOb of zero or less leaves the object box blank. A positive one is
                    ' padded through strObjFormat, for example 42 becomes "0042" with a length of
                    ' 4.
                    If CInt(Val(objDARReceived.ReconOb)) > 0 Then
                        qtxtpOUObject.Text = String.Format(strObjFormat, CInt(objDARReceived.ReconOb))
                    Else
                        qtxtpOUObject.Text = ""
                    End If
                    qmnypOUAmount.Text = Format(objDARReceived.ReconAmount, "#,##0.00")
                    qdtepDate.Value = objDARReceived.DateStamp
                    qtxtpDesc.Text = objDARReceived.Desc
                Else
                    ' Same rules as the XR branch, applied to the AR_RECEIVED record. Here only
                    ' the chosen radio button is set, and the other is not cleared explicitly.
                    If objARReceived.Kind = "F" Or _
                       objARReceived.ReconAmount <> 0 Or _
                       CInt(Val(objARReceived.ReconOb)) <> 0 Then
                        rdoFinal.Checked = True
                    Else
                        rdoPartial.Checked = True
                    End If
                    qmnypAmount.Text = Format(objARReceived.Amount, "#,##0.00")
                    qmnyRemaining.Text = (objDARExpected.Amount - CDbl(Convert.ToDecimal(strRecstoDate)) + CDbl(objARReceived.Amount)).ToString
                    qmnyRecsToDate.Text = Decimal.Subtract(Convert.ToDecimal(strRecstoDate), objARReceived.Amount).ToString
                    qnbrpDepositNo.Text = objARReceived.Deposit
                    If CInt(Val(objARReceived.ReconOb)) > 0 Then
                        qtxtpOUObject.Text = String.Format(strObjFormat, CInt(objARReceived.ReconOb))
                    Else
                        qtxtpOUObject.Text = ""
                    End If
                    qmnypOUAmount.Text = Format(objARReceived.ReconAmount, "#,##0.00")
                    qdtepDate.Value = objARReceived.DateStamp
                    qtxtpDesc.Text = objARReceived.Desc
                End If

            ' Add mode clears the payment entry fields, starts on Partial, and defaults the
            ' payment date to the application date. Next and Prev stay off because there is no
            ' saved line yet.
            Case Declarations.OptionType.Add
                tsbNext.Enabled = False
                mnuNext.Enabled = False
                tsbPrev.Enabled = False
                mnuPrev.Enabled = False
                tsbSaveandExit.Enabled = True
                mnuSaveandExit.Enabled = True
                tsbSaveandStay.Enabled = True
                mnuSaveandStay.Enabled = True
                rdoPartial.Checked = True
                qtxtpDesc.Enabled = True
                qdtepDate.Enabled = True
                qtxtpDesc.Editable = True
                qdtepDate.Editable = True
                qmnypAmount.Enabled = True
                qnbrpDepositNo.Enabled = True
                qtxtpOUObject.Enabled = True
                qmnypAmount.Editable = True
                qnbrpDepositNo.Editable = True
                qtxtpOUObject.Editable = True
                rdoFinal.Enabled = True
                rdoPartial.Enabled = True
                qmnypAmount.Text = ""
                qnbrpDepositNo.Text = ""
                qmnypOUAmount.Text = ""
                qtxtpOUObject.Text = ""
                qdtepDate.Value = AppDateCurFY.App_date

            ' Inspect mode turns off saving and every payment field, but still allows moving to
            ' the next or previous line.
            Case Declarations.OptionType.Inspect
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

                If pARTypein = "XR" Then
                    ' Kind "F" or "P" decides directly. For any other Kind, only a ReconOb that
                    ' parses to a nonzero integer selects Final. TryParse leaves 0 on failure, and
                    ' in that case the radio buttons keep their prior state.
                    If objDARReceived.Kind = "F" Then
                        rdoPartial.Checked = False
                        rdoFinal.Checked = True
                    ElseIf objDARReceived.Kind = "P" Then
                        rdoFinal.Checked = False
                        rdoPartial.Checked = True
                    Else
                        Dim intOUObject As Integer
                        Integer.TryParse(objDARReceived.ReconOb, intOUObject)
                        If intOUObject <> 0 Then
                            rdoPartial.Checked = False
                            rdoFinal.Checked = True
                        End If
                    End If
                    qmnypAmount.Text = Format(objDARReceived.Amount, "#,##0.00")
                    qnbrpDepositNo.Text = objDARReceived.Deposit
                    qmnypOUAmount.Text = Format(objDARReceived.ReconAmount, "#,##0.00")
                    ' Unlike Change mode, a zero ReconOb is still formatted, so it shows as all
                    ' zeros (for example "0000") rather than blank.
                    qtxtpOUObject.Text = String.Format(strObjFormat, CInt(Val(objDARReceived.ReconOb)))
                    qdtepDate.Value = objDARReceived.DateStamp
                    qtxtpDesc.Text = objDARReceived.Desc

                Else
                    If objARReceived.Kind = "F" Then
                        rdoPartial.Checked = False
                        rdoFinal.Checked = True
                    ElseIf objARReceived.Kind = "P" Then
                        rdoFinal.Checked = False
                        rdoPartial.Checked = True
                    Else
                        Dim intOUObject As Integer
                        Integer.TryParse(objARReceived.ReconOb, intOUObject)
                        If intOUObject <> 0 Then
                            rdoPartial.Checked = False
                            rdoFinal.Checked = True
                        End If
                    End If
                    ' Same display as the XR branch, taken from the AR_RECEIVED record.
                    qmnypAmount.Text = Format(objARReceived.Amount, "#,##0.00")
                    qnbrpDepositNo.Text = objARReceived.Deposit
                    qmnypOUAmount.Text = Format(objARReceived.ReconAmount, "#,##0.00")
                    qtxtpOUObject.Text = String.Format(strObjFormat, CInt(Val(objARReceived.ReconOb)))
                    qdtepDate.Value = objARReceived.DateStamp
                    qtxtpDesc.Text = objARReceived.Desc

                End If
        End Select

        Dim tmpmlngFadLen As Integer
        Dim tmpiFadFieldNo As Integer
        Dim tmpmblnFadNum As Boolean

        ' Picks what the debit side is shown as. If the debit flag is off, or the fourth character
        ' of the ARSCTL option is not "1", it shows "Cash". When the fourth-character test fails,
        ' the flag is also turned off.
        If booDebitFad Then
            If Mid(__ProgOptARSCTL, 4, 1) <> "1" Then
                booDebitFad = False
                qtbPostToFundsAwaitingDepositInsteadOfCash.Text = "Cash"
            Else
                ' Reads the object segment from objDistrict, not from tmpDistrict. If ObjectLoc is
                ' 0 or less, the length stays 0 and the label below is left unchanged.
                With objDistrict
                    tmpiFadFieldNo = .ObjectLoc
                    If tmpiFadFieldNo > 0 Then
                        tmpmlngFadLen = .AcFieldLen(tmpiFadFieldNo - 1)
                        tmpmblnFadNum = .AcFieldType(tmpiFadFieldNo - 1) = "N"
                    End If
                End With
                If tmpmlngFadLen > 0 Then
                    Dim strDebitObj As String
                    ' The debit object is stored in the option string starting at position 5, for
                    ' the segment length. For example, with a length of 4 and an option of
                    ' "xxx10420", it reads "0420".
                    strDebitObj = Mid(__ProgOptARSCTL, 5, tmpmlngFadLen)

                    ' When the option holds no object, a FNDDEP control record decides. If its
                    ' district and year are both Nothing, COARPOST is shown; otherwise "Cash" is
                    ' shown.
                    If Trim(strDebitObj).Length = 0 Then
                        'Then check to see if there are entries in FNDDEP
                        Dim tmpctrlObjc As New M_CONTROL_OBJS("")
                        tmpctrlObjc = __GLMT04.GetRecByKey(__ARSCTLDiNo, UserYear, "", "FNDDEP")
                        If tmpctrlObjc.GlobjDiNo Is Nothing AndAlso tmpctrlObjc.GlobjYrNo Is Nothing Then
                            'no objects defined
                            qtbPostToFundsAwaitingDepositInsteadOfCash.Text = COARPOST
                        Else
                            qtbPostToFundsAwaitingDepositInsteadOfCash.Text = "Cash"
                        End If
                    Else
                        ' The object is rejected if trimming shortens it, or if the segment is
                        ' numeric and the object is not a number. A rejected object switches the
                        ' flag off, falls back to "Cash", and reports the bad value in the status
                        ' line.
                        If Trim(strDebitObj).Length <> tmpmlngFadLen OrElse _
                           (tmpmblnFadNum AndAlso Not IsNumeric(Trim(strDebitObj))) Then
                            booDebitFad = False
                            qtbPostToFundsAwaitingDepositInsteadOfCash.Text = "Cash"
                            DisplayStatus("malformed Debit Object (" & strDebitObj & ") in the ARSCTL Program Option")
                        Else
                            qtbPostToFundsAwaitingDepositInsteadOfCash.Text = strDebitObj
                        End If
                    End If
                End If
            End If
        Else
            qtbPostToFundsAwaitingDepositInsteadOfCash.Text = "Cash"
        End If

        ' Cleared after all the assignments above, so the form starts out unmodified whatever
        ' those assignments triggered.
        IsDirty = False
    End Sub


    ''' <summary>
    ''' Needs tmpDistrict from LoadParms. Builds a BALANCE_POST from the received line, with its
    ''' object segment replaced by the typed over/under object. Returns the formatted account class
    ''' through balpostAcctClassOUT, then sends the record and reports any failure only in the
    ''' status line.
    ''' </summary>
    Private Sub PostOverUnder(ByVal strType As String, ByVal tmpARreceived As AR_RECEIVED, ByRef balpostAcctClassOUT As String)
        Dim tmpDiYr As String = ""
        Dim tmpFldLoc, tmpFldLen As Integer
        Dim tmpObjBalpost As New BALANCE_POST(Nothing)

        ' AcFieldStart serves as the 1-based start position for the Mid statement below, so it
        ' must match the layout of Acctclass.
        tmpFldLoc = tmpDistrict.AcFieldStart(tmpDistrict.ObjectLoc - 1)
        tmpFldLen = tmpDistrict.AcFieldLen(tmpDistrict.ObjectLoc - 1)
        tmpDiYr = UserDiNo & UserYear

        With tmpObjBalpost
            .Acctclass = tmpARreceived.Acctclass
            ' The Mid statement overwrites the object segment in place and leaves the length of
            ' Acctclass unchanged. The typed object is first brought to exactly tmpFldLen
            ' characters with "0" as the fill character.
            Mid(.Acctclass, tmpFldLoc, tmpFldLen) = CoreRoutines.GetFixedLengthString(qtxtpOUObject.Text.Trim, tmpFldLen, "0"c, False)
            balpostAcctClassOUT = qActAccount.FormatAcct(.Acctclass)

            .DiNo = tmpARreceived.DiNo
            ' The recon amount is posted with its sign flipped, so 25.00 becomes -25.00.
            .ExpAmount = tmpARreceived.ReconAmount * -1
            ' The reference is the type followed by the receipt number. For example, a type of
            ' "XR" and a number of "123" give "XR123".
            .RefNo = strType & tmpARreceived.No
            .RefType = strType
            .TransType = "GL"
        End With

        ' Reset before sending, so the wait below sees only this post's reply. The commands go in
        ' order: "01" carries the district and year, "02" carries one record with its length as
        ' RecordSize, and "03" closes the data.
        booServerResponse = False
        EntryPoint._MySocketProxy.SendCommand(New ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "29", "01", "01", "N", tmpDiYr))
        Dim DataSend As New ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "29", "01", "02", "N", tmpObjBalpost.AsString(EntryPoint._MySocketProxy.ServerDataType))
        DataSend.NumberOfRecords = "1"
        DataSend.RecordSize = tmpObjBalpost.AsString(EntryPoint._MySocketProxy.ServerDataType).Length
        EntryPoint._MySocketProxy.SendCommand(DataSend)
        EntryPoint._MySocketProxy.SendCommand(New ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo, "29", "01", "03", "N", "End of Data"))

        ' A false result means no reply arrived in time. On a reply, booValidRecord and strRetMsg
        ' are read to decide whether to show the server's message.
        If ServerResponse(booServerResponse) Then
            If Not booValidRecord Then
                DisplayStatus(strRetMsg)
                Exit Sub
            End If
        Else
            'Got Time out error , so exit
            DisplayStatus("Timeout occurred Posting Over/Under Record")
            Exit Sub

        End If
    End Sub


    ''' <summary>
    ''' Copies each field of the D_AR_RECEIVED into a new AR_RECEIVED of the same shape. Any
    ''' exception is caught and ignored, so the record is returned filled only up to the field that
    ''' failed.
    ''' </summary>
    Private Function DARReceivedToARReceived(pdarReceived As D_AR_RECEIVED) As AR_RECEIVED
        Dim tmp As New AR_RECEIVED(Nothing)
        Try
            tmp.Acctclass = pdarReceived.Acctclass
            tmp.Amount = pdarReceived.Amount
            tmp.AuditDate = pdarReceived.AuditDate
            tmp.AuditId = pdarReceived.AuditId
            tmp.AuditTime = pdarReceived.AuditTime
            tmp.DateEnt = pdarReceived.DateEnt
            tmp.DateStamp = pdarReceived.DateStamp
            tmp.DebitObjt = pdarReceived.DebitObjt
            tmp.DebitObjtFlag = pdarReceived.DebitObjtFlag
            tmp.Deposit = pdarReceived.Deposit
            tmp.Desc = pdarReceived.Desc
            tmp.DiNo = pdarReceived.DiNo
            tmp.Filler = pdarReceived.Filler
            tmp.GlOb = pdarReceived.GlOb
            tmp.Kind = pdarReceived.Kind
            tmp.No = pdarReceived.No
            tmp.PostType = pdarReceived.PostType
            tmp.ReconAmount = pdarReceived.ReconAmount
            tmp.ReconOb = pdarReceived.ReconOb
            tmp.RefDist = pdarReceived.RefDist
            tmp.RefYear = pdarReceived.RefYear
            tmp.Tag = pdarReceived.Tag
            tmp.UseXrGlObFlag = pdarReceived.UseXrGlObFlag
            tmp.YrNo = pdarReceived.YrNo


        Catch ex As Exception

        End Try
        Return tmp
    End Function



End Class
