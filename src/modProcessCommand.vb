' Routes each server reply, chosen by its command code, to a handler that reads the fixed-width
' payload and sets module-level results that waiting code reads: booServerResponse,
' booValidRecord, strRetMsg and per-command objects or collections. Replies with many records come
' as a sequence. Status 01 resets the target, each 02 carries a chunk of strNum_Recs records of
' strRec_Size characters, and 03 or 04 ends it. Running counts live in Static locals, so the
' chunks must arrive in that order. Each handler catches and discards any exception.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.SortingRoutines
Imports TELTANORSystem.Databases.GLDSYS
Imports TELTANORSystem.Databases

Module modProcessCommand

    ''' <summary>
    ''' Command codes not listed here are ignored. For command 01, status 00 does nothing, and
    ''' status 01 sets booInitializing before LoadMasterFiles runs.
    ''' </summary>
    Friend Sub ProcessServerCommands(sender As Object, ByRef MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo$, _
                                     ByVal ServerReqStatus As TELTANORSocketProxy.ServerRequestStatus)
        ' Codes are matched as two-character strings, so "1" would not select the "01" branch.
        Select Case MH.strCmd
            Case "01"
                Select Case MH.strStatus
                    Case "00"
                    Case "01" : booInitializing = True : LoadMasterFiles()
                End Select
            Case "11" : ProcessOdometer(MH, strInfo) 'ODOMETER
            Case "13" : ProcessGLMT04ControlObjects(MH, strInfo)
            Case "18" : ProcessCheckAccount(MH, strInfo)
            Case "23" : ProcessCaFieldDef(MH, strInfo)
            Case "25" : ProcessFormatKey(MH, strInfo)
            Case "29" : ProcessBalancePost(MH, strInfo)
            Case "36" : ProcessMiscUtilities(MH, strInfo)
            Case "53" : ProcessDARExpected(MH, strInfo) ' D_AR_EXPECTED
            Case "54" : ProcessAccountMapping(MH, strInfo)
            Case "55" : ProcessDARReceived(MH, strInfo)
            Case "56" : ProcessARReceived(MH, strInfo)
        End Select
    End Sub

    ''' <summary>
    ''' x and irec are Static, but status 1 resets irec on every call, so no position carries over
    ''' between replies.
    ''' </summary>
    Sub ProcessOdometer(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        Static x&, irec&, flddef$
        Try
            ' Option 4 retrieves records and option 5 only reports a status. A non-numeric option
            ' or status makes CLng throw, and the catch below swallows it, so no flag changes.
            Select Case CLng(MH.strOption)
                Case 4 : Select Case CLng(MH.strStatus)
                        Case 1 'First Record 
                            irec = 1 'Set record begin position

                            ' Each pass cuts one record from strInfo. With strNum_Recs "3" and
                            ' strRec_Size "50" the slices are characters 1-50, 51-100 and 101-150.
                            ' objOdometer is replaced on every pass, so only the last record
                            ' remains after the loop.
                            For x = 1 To CLng(Val(MH.strNum_Recs)) 'Total records to retrieve
                                flddef = Mid$(strInfo, CInt(irec), CInt(Val(MH.strRec_Size)))
                                objOdometer = Nothing
                                objOdometer = objOdometer.FromString(flddef, EntryPoint._MySocketProxy.ServerDataType)
                                irec = CLng(irec + Val(MH.strRec_Size))
                            Next
                            booValidRecord = True
                            booServerResponse = True
                        Case 2 'Retrieval failed
                            booValidRecord = False
                            booServerResponse = True
                            strRetMsg = strInfo
                        Case 3 'File is empty
                            booServerResponse = True
                            booValidRecord = False
                            strRetMsg = strInfo
                    End Select
                Case 5 : Select Case CLng(MH.strStatus)
                        Case 1 : booValidRecord = True : booServerResponse = True
                        Case 2 : booValidRecord = False : booServerResponse = True : strRetMsg = strInfo
                        Case 3 : booServerResponse = True : booValidRecord = False : strRetMsg = strInfo
                    End Select
                ' This path sets only the message and leaves booServerResponse as it was.
                Case Else
                    strRetMsg = "An Error Occurred on the Server while retrieving ODOMETER"
            End Select
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Status 4 marks the account invalid. Every other status is parsed by fixed position:
    ''' characters 1-9 give intFieldErr, 10-20 give intAcctStat, and 21-66 give strRetAcct.
    ''' </summary>
    Sub ProcessCheckAccount(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        Try
            Select Case CLng(MH.strStatus)
                Case 4 : booValidAcctClass = False
                Case Else
                    intFieldErr = CInt(Left$(strInfo, 9))
                    ' Mid$ with start 10 and length 11 takes characters 10 through 20, and any
                    ' nonzero value there marks the account class invalid.
                    intAcctStat = CInt(Mid$(strInfo, 10, 11))
                    strRetAcct = Mid$(strInfo, 21, 46)
                    If intAcctStat <> 0 Then booValidAcctClass = False Else booValidAcctClass = True
            End Select
        Catch ex As Exception
        End Try
        ' This sits outside the Try, so the response is signalled even when a CInt conversion
        ' above fails, and in that case the validity flag keeps its earlier value.
        booServerResponse = True
    End Sub

    ''' <summary>
    ''' Only option 5 with status 3 builds objCAFieldDef from the whole payload. Option 5 with any
    ''' status other than 3 or 4 leaves booValidRecord unchanged.
    ''' </summary>
    Private Sub ProcessCaFieldDef(ByVal MH As TELTANORSocketProxy.MessageHeaderNET, ByVal strInfo$)
        Try
            Select Case CLng(MH.strOption)
                Case 5 : Select Case CLng(MH.strStatus)
                        Case 3
                            objCAFieldDef = New CA_FIELD_DEF
                            objCAFieldDef = objCAFieldDef.FromString(strInfo, EntryPoint._MySocketProxy.ServerDataType)
                            booValidRecord = True
                        Case 4 : booValidRecord = False
                    End Select
                Case Else
                    booValidRecord = False
            End Select
            ' This is inside the Try, so an unparsable option or status means no response is
            ' signalled.
            booServerResponse = True
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' The payload is handed back verbatim, whatever the option or status.
    ''' </summary>
    Sub ProcessFormatKey(ByVal MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        strRetMsg = strInfo
        booServerResponse = True
    End Sub

    Sub ProcessBalancePost(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        Try
            ' The message is stored before the status is parsed, so it survives a failed
            ' conversion. Statuses other than 3 and 4 leave booValidRecord unchanged.
            strRetMsg = strInfo
            Select Case CLng(MH.strStatus)
                Case 3 : booValidRecord = True
                Case 4 : booValidRecord = False
            End Select
        Catch ex As Exception
        End Try
        booServerResponse = True
    End Sub
    Sub ProcessMiscUtilities(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        Try
            ' Status 0 alone counts as success, and only on success is the payload kept as
            ' strRetMsg.
            If CLng(MH.strStatus) = 0 Then
                booValidRecord = True
                strRetMsg = strInfo
            Else
                booValidRecord = False
            End If
        Catch ex As Exception
        End Try
        booServerResponse = True
    End Sub
    ''' <summary>
    ''' Option 01 fetches one record: status 01 clears it, 02 parses it, and 03 or 04 do nothing and
    ''' signal no response. Options 02 and 03 fill one of two arrays, chosen by strParm2_1, in
    ''' chunks while driving the main form's progress display. Options 04 through 11 are single
    ''' status replies.
    ''' </summary>
    Sub ProcessDARExpected(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        ' These counters outlive each call. iNumberRecStat is also the next array index,
        ' iNumReceived counts records for the status text, and iNumqualified is set only by a
        ' status 05 message.
        Static iNumberRecStat%, iNumqualified%, iNumReceived%
        Dim irec%, x%, flddef$, iNumsearchRecStat%

        Try
            Select Case MH.strOption
                Case "01"
                    Select Case MH.strStatus
                        Case "01" : objDARExpected = Nothing
                        Case "02" : objDARExpected = objDARExpected.FromString(strInfo, EntryPoint._MySocketProxy.ServerDataType)
                        Case "03", "04"
                    End Select
                Case "02", "03"
                    Select Case MH.strParm2_1
                        Case "01"
                            Select Case MH.strStatus
                                ' Status 01 resets both counters, but it does not clear the array,
                                ' which is rebuilt from index 0 by the chunks that follow.
                                Case "01" : iNumberRecStat = 0 : iNumReceived = 0
                                Case "02"
                                    irec = 1
                                    For x = 0 To CInt(Val(MH.strNum_Recs)) - 1
                                        iNumReceived = iNumReceived + 1
                                        flddef = Mid$(strInfo, irec, CInt(MH.strRec_Size))

                                        ' The array grows by one slot per record, so after status
                                        ' 01 and two chunks of three records it holds indices 0 to
                                        ' 5 and iNumberRecStat is 6.
                                        ReDim Preserve arrDARExpected010((iNumberRecStat))
                                        arrDARExpected010(iNumberRecStat) = New D_AR_EXPECTED
                                        arrDARExpected010(iNumberRecStat) = arrDARExpected010(iNumberRecStat).FromString(flddef, EntryPoint._MySocketProxy.ServerDataType)
                                        iNumberRecStat = iNumberRecStat + 1
                                        irec = CInt(irec + Val(MH.strRec_Size))
                                    Next
                                Case "03"
                                    ' Sorting happens once, after all chunks, and before the grid
                                    ' is loaded from the array.
                                    arrDARExpected010 = DoSortObjectArray(arrDARExpected010, "Filler", True, True, "No", True, True, Nothing, True, True, Nothing, True, True)
                                    EntryPoint._frmMain.tspStatus.Value = iNumqualified
                                    EntryPoint._frmMain.DisplayStatus(iNumReceived & " of " & iNumqualified & " qualified")
                                    EntryPoint._frmMain.tspStatus.Visible = False
                                    EntryPoint._frmMain.LoadARSetUpGrid()
                                    booServerResponse = True
                                Case "04" : EntryPoint._frmMain.DisplayStatus(strInfo)
                                ' The search total arrives as text. For example, "250" shows "Will
                                ' search 250 records" and sets the progress bar Maximum to 250 in
                                ' Marquee style.
                                Case "05" : iNumqualified = CInt(strInfo) : EntryPoint._frmMain.DisplayStatus("Will search " & strInfo & " records") : EntryPoint._frmMain.tspStatus.Visible = True : EntryPoint._frmMain.tspStatus.Maximum = CInt(strInfo) : EntryPoint._frmMain.tspStatus.Enabled = True : EntryPoint._frmMain.tspStatus.Minimum = 0 : EntryPoint._frmMain.tspStatus.Style = ProgressBarStyle.Marquee
                                Case "06"
                                    ' iNumsearchRecStat is an ordinary local, so it holds only the
                                    ' count from this one progress message.
                                    iNumsearchRecStat = CInt(strInfo) : EntryPoint._frmMain.tspStatus.Value = iNumsearchRecStat : EntryPoint._frmMain.DisplayStatus("Searched " & iNumsearchRecStat & " of " & iNumqualified)
                                Case Else : EntryPoint._frmMain.DisplayStatus(strInfo)
                            End Select
                        ' Branch "02" mirrors "01" but fills arrDARExpected020. It shares the same
                        ' Static counters, so status 01 in either branch resets both.
                        Case "02"
                            Select Case MH.strStatus
                                Case "01" : iNumberRecStat = 0 : iNumReceived = 0
                                Case "02"
                                    irec = 1
                                    For x = 0 To CInt(Val(MH.strNum_Recs)) - 1
                                        iNumReceived = iNumReceived + 1
                                        flddef = Mid$(strInfo, irec, CInt(MH.strRec_Size))

                                        ReDim Preserve arrDARExpected020((iNumberRecStat))
                                        arrDARExpected020(iNumberRecStat) = New D_AR_EXPECTED
                                        arrDARExpected020(iNumberRecStat) = arrDARExpected020(iNumberRecStat).FromString(flddef, EntryPoint._MySocketProxy.ServerDataType)
                                        iNumberRecStat = iNumberRecStat + 1
                                        irec = CInt(irec + Val(MH.strRec_Size))
                                    Next
                                Case "03"
                                    EntryPoint._frmMain.tspStatus.Value = iNumqualified
                                    ' Unlike branch "01", the status text is shown before the sort
                                    ' starts, and it is shown again without the sorting note once
                                    ' the grid is loaded.
                                    EntryPoint._frmMain.DisplayStatus(iNumReceived & " of " & iNumqualified & " qualified.  Sorting records ...")
                                    EntryPoint._frmMain.tspStatus.Visible = False
                                    arrDARExpected020 = DoSortObjectArray(arrDARExpected020, "Filler", True, True, "No", True, True, Nothing, True, True, Nothing, True, True)
                                    EntryPoint._frmMain.LoadARSetUpGrid()
                                    EntryPoint._frmMain.DisplayStatus(iNumReceived & " of " & iNumqualified & " qualified")
                                    booServerResponse = True
                                Case "04" : EntryPoint._frmMain.DisplayStatus(strInfo)
                                Case "05" : iNumqualified = CInt(strInfo) : EntryPoint._frmMain.DisplayStatus("Will search " & strInfo & " records") : EntryPoint._frmMain.tspStatus.Visible = True : EntryPoint._frmMain.tspStatus.Maximum = CInt(strInfo) : EntryPoint._frmMain.tspStatus.Enabled = True : EntryPoint._frmMain.tspStatus.Minimum = 0 : EntryPoint._frmMain.tspStatus.Style = ProgressBarStyle.Marquee
                                Case "06"
                                    iNumsearchRecStat = CInt(strInfo) : EntryPoint._frmMain.tspStatus.Value = iNumsearchRecStat : EntryPoint._frmMain.DisplayStatus("Searched " & iNumsearchRecStat & " of " & iNumqualified)
                                Case Else : EntryPoint._frmMain.DisplayStatus(strInfo)
                            End Select
                    End Select
                ' Only status "03" counts as success. The trimmed payload is returned as the
                ' message in every case.
                Case "04", "05", "06", "07", "08", "09", "10", "11"
                    strRetMsg = strInfo.Trim
                    If MH.strStatus = "03" Then booValidRecord = True Else booValidRecord = False
                    booServerResponse = True
            End Select
        Catch ex As Exception
        End Try
    End Sub
    Sub ProcessAccountMapping(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        Try
            ' Options other than 1 and 2 leave booValidRecord unchanged, but the response is still
            ' signalled after the Try.
            Select Case CLng(MH.strOption)
                Case 1
                    If CLng(MH.strStatus) = 3 Then booValidRecord = True Else booValidRecord = False
                Case 2
                    ' In this single-line If both statements after Then belong to the true branch,
                    ' so the message is stored only on success.
                    If CLng(MH.strStatus) = 3 Then booValidRecord = True : strRetMsg = strInfo Else booValidRecord = False
            End Select
        Catch ex As Exception
        End Try
        booServerResponse = True
    End Sub
    Sub ProcessDARReceived(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        ' iNumberRecStat is reset only by status 01.
        Static iNumberRecStat%
        Dim irec%, x%, flddef$
        Try
            ' Option 01 loads records into dctDARReceived in chunks, and options 02 to 04 are
            ' single status replies with a trimmed message.
            Select Case MH.strOption
                Case "01"
                    Select Case MH.strStatus
                        ' The collection is cleared here so that keys restart from "0" without
                        ' meeting entries from an earlier load.
                        Case "01" : dctDARReceived.Clear() : iNumberRecStat = 0
                        Case "02"
                            irec = 1
                            For x = 0 To CInt(Val(MH.strNum_Recs)) - 1
                                flddef = Mid$(strInfo, irec, CInt(MH.strRec_Size))
                                Dim objDARRecord As New D_AR_RECEIVED
                                objDARRecord = objDARRecord.FromString(flddef, EntryPoint._MySocketProxy.ServerDataType)
                                ' For QDBI the key is SeqNo and the position in this chunk, each
                                ' padded to four with '0'. SeqNo 7 at position 2 gives "00070002".
                                ' Otherwise it is the running record count, unique across chunks.
                                If EntryPoint._MySocketProxy.ServerDataType = "QDBI" Then dctDARReceived.Add(CoreRoutines.GetFixedLengthString(objDARRecord.SeqNo, 4, "0"c, False) & CoreRoutines.GetFixedLengthString(x, 4, "0"c, False), objDARRecord) Else dctDARReceived.Add(iNumberRecStat.ToString, objDARRecord)
                                iNumberRecStat = iNumberRecStat + 1
                                irec = CInt(irec + Val(MH.strRec_Size))
                            Next
                        ' Only the closing status 03 or 04 signals a response. Statuses 01 and 02
                        ' just build the collection.
                        Case "03" : booValidRecord = True : booServerResponse = True
                        Case "04" : booValidRecord = False : booServerResponse = True
                    End Select
                Case "02", "03", "04"
                    strRetMsg = strInfo.Trim
                    If MH.strStatus = "03" Then booValidRecord = True Else booValidRecord = False
                    booServerResponse = True
            End Select
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' This follows the same sequence as ProcessDARReceived, but entries are keyed only by the
    ''' running count and are stored through Item assignment rather than Add.
    ''' </summary>
    Sub ProcessARReceived(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        Static iNumberRecStat%
        Dim irec%, x%, flddef$
        Try
            Select Case MH.strOption
                Case "01"
                    Select Case MH.strStatus
                        ' Clearing here and zeroing the count keep keys "0", "1", ... aligned with
                        ' arrival order across every chunk of one load.
                        Case "01" : dctARReceived.Clear() : iNumberRecStat = 0
                        Case "02"
                            irec = 1
                            For x = 0 To CInt(Val(MH.strNum_Recs)) - 1
                                flddef = Mid$(strInfo, irec, CInt(MH.strRec_Size))
                                ' The slot is first given a new AR_RECEIVED, whose FromString
                                ' result then replaces it under the same key.
                                dctARReceived.Item(CStr(iNumberRecStat)) = New AR_RECEIVED
                                dctARReceived.Item(CStr(iNumberRecStat)) = dctARReceived.Item(CStr(iNumberRecStat)).FromString(flddef, EntryPoint._MySocketProxy.ServerDataType)
                                iNumberRecStat = iNumberRecStat + 1
                                irec = CInt(irec + Val(MH.strRec_Size))
                            Next
                        Case "03" : booValidRecord = True : booServerResponse = True
                        Case "04" : booValidRecord = False : booServerResponse = True
                    End Select
                ' Status "03" is success and anything else is failure, with the trimmed payload
                ' returned as the message.
                Case "02", "03", "04"
                    strRetMsg = strInfo.Trim
                    If MH.strStatus = "03" Then booValidRecord = True Else booValidRecord = False
                    booServerResponse = True
            End Select
        Catch ex As Exception
        End Try
    End Sub

    Friend Sub ProcessGLMT04ControlObjects(ByRef MH As TELTANORSocketProxy.MessageHeaderNET, strInfo As String)
        ' The handler acts only on a reply whose app, module and task fields, after trimming, plus
        ' the untrimmed command and option, join to exactly this string. An option other than "01"
        ' therefore never reaches the Select below.
        Dim Task$ = "GLD.GLD.GENERAL.13.01"
        ' For example, app "GLD ", module "GLD", task "GENERAL", command "13" and option "01"
        ' match, but a command of " 13" would not, because command and option are not trimmed.
        If (MH.strTask_App.Trim & "." & MH.strTask_Module.Trim & "." & MH.strTask_Task.Trim & "." & MH.strCmd & "." & MH.strOption) = Task Then
            Try
                Select Case MH.strOption
                    Case "01"
                        Select Case MH.strStatus
                            Case "01" 'First record
                                ' Status 01 empties the collection first, so records from the 02
                                ' chunks that follow are not added on top of an earlier load.
                                Generic.__GLMT04.Initialize() 'Reinitialize the collection

                            Case "02" 'res record or records that exists, process them
                                Dim irec As Integer
                                Dim x As Integer
                                Dim flddef As String
                                irec = 1
                                ' Records are cut by strRec_Size from position 1. For example,
                                ' strNum_Recs "2" with size 40 passes characters 1-40 and then
                                ' 41-80 to AddRec.
                                For x = 0 To CInt(Val(MH.strNum_Recs)) - 1
                                    flddef = Mid$(strInfo, irec, CInt(MH.strRec_Size))

                                    Generic.__GLMT04.AddRec(flddef) 'Add record
                                    irec = CInt(irec + Val(MH.strRec_Size))
                                Next

                            ' Statuses 01 and 02 signal nothing, so a waiting caller sees a
                            ' response only when this closing 03 or 04 arrives.
                            Case "03" 'success 
                                booValidRecord = True
                                booServerResponse = True
                            Case "04" 'failed
                                booValidRecord = False
                                booServerResponse = True
                        End Select
                End Select
            Catch ex As Exception
            End Try
        End If
    End Sub
End Module
