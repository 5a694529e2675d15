' Handles the main form's expected-receivable grid (ARS010) and post-receipts grid (ARS020). It
' adds, changes, inspects and deletes expected receivables through dialog forms and server
' commands, and it saves and restores window and grid layout plus search options through
' QSSXDSProxy settings. Add and change open frmArSetup modally with a D_AR_EXPECTED record, and
' ReturnARSetupData writes an edited record back into the current ARS010 row and its Tag. Deletion
' sends two commands in order, a check and then the delete, and reads the shared
' booServerResponse, booValidRecord and strRetMsg after each reply. SaveSettings and ApplySettings
' use the same GENERAL keys, so a key renamed in one must be renamed in the other.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.Databases.GLDSYS
Imports TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator


#Region " Populate ARS010 Arrays"


    ''' <summary>
    ''' Copies an edited record into the grid's current row: the visible cells always, and the
    ''' D_AR_EXPECTED kept in the row's Tag when there is one. It writes to whichever row
    ''' GetCurrentRow reports, so the selection must not move between opening the edit and this
    ''' call.
    ''' </summary>
    Friend Sub ReturnARSetupData(objDArExpected As D_AR_EXPECTED)

        Dim intCurrentRow As Integer

        intCurrentRow = Me.ARS010qgrdSetUp.GetCurrentRow()

        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("Number").Value = objDArExpected.No
        ' The account class is shown through ARS010qactAccount.FormatAcct, while the Tag below
        ' keeps the unformatted Acctclass.
        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("Account").Value = ARS010qactAccount.FormatAcct(objDArExpected.Acctclass)
        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("Amount").Value = objDArExpected.Amount
        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("Description").Value = objDArExpected.Desc
        ' GlOb passes through CInt before formatting, so it must hold a numeric string; a
        ' non-numeric value throws InvalidCastException here, before any Tag update.
        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("RcvObct").Value = String.Format(strObjFormat, CInt(objDArExpected.GlOb))
        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("Vendor").Value = objDArExpected.Vendor
        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("Reference").Value = objDArExpected.Reference
        Me.ARS010qgrdSetUp.Rows(intCurrentRow).Cells("PONum").Value = objDArExpected.Po

        ' Rows without a Tag get only the cell updates. No is written to the Number cell above but
        ' is not copied into the Tag.
        If Me.ARS010qgrdSetUp.Rows(intCurrentRow).Tag IsNot Nothing Then

            Dim objTag As D_AR_EXPECTED = DirectCast(Me.ARS010qgrdSetUp.Rows(intCurrentRow).Tag, D_AR_EXPECTED)

            With objTag
                .Acctclass = objDArExpected.Acctclass
                .Amount = objDArExpected.Amount
                .Desc = objDArExpected.Desc
                ' The Tag keeps GlOb in the same strObjFormat layout as the RcvObct cell, not the
                ' raw incoming value.
                .GlOb = String.Format(strObjFormat, CInt(objDArExpected.GlOb))
                .Vendor = objDArExpected.Vendor
                .Reference = objDArExpected.Reference
                .Po = objDArExpected.Po
                Me.ARS010qgrdSetUp.Rows(intCurrentRow).Tag = objTag
            End With
        End If

    End Sub

#End Region


#Region " Delete Routines "
    ''' <summary>
    ''' Deletes the selected expected receivable in two server steps. A first command checks for
    ''' activity, and only when that reply leaves booValidRecord False does a second command delete
    ''' the record and remove the row from the grid. Each branch that stops early reports why on the
    ''' status bar.
    ''' </summary>
    Private Sub DeleteExpectedReceivables()
        Dim strARKey As String
        Dim strXRKey As String
        Dim intCurrentRow As Integer
        Dim strMsgBody As String
        Dim strMsgTitle As String
        Dim strSend As String
        Dim strRev As String
        Dim strKey As String
        Dim booDeleted As Boolean

        modValidations.StatusBarClearMsg(Me.tslStatus)

        ' Builds two keys, one for the user's year and one for the next year. On MPE servers, with
        ' UserDiNo "12" and UserYear "24", strARKey is "1224" and strXRKey is "1225". Other
        ' servers format the district through GetFixedLengthString to three characters with '0'
        ' fill and pass the years through getFullYear.
        If EntryPoint._MySocketProxy.ServerDataType = "MPE" Then

            strARKey = UserDiNo & UserYear

            strXRKey = UserDiNo & GetFixedLengthString(CInt(UserYear) + 1, 2, "0"c, False)
        Else
            strARKey = GetFixedLengthString(CInt(UserDiNo), 3, "0"c, False) &
                getFullYear(UserYear)

            strXRKey = GetFixedLengthString(CInt(UserDiNo), 3, "0"c, False) &
                getFullYear(CInt(UserYear) + 1)
        End If

        If Me.ARS010qgrdSetUp.RowCount > 0 Then

            intCurrentRow = Me.ARS010qgrdSetUp.GetCurrentRow()
            If intCurrentRow < 0 Then

                modValidations.StatusBarSetMSG(Me.tslStatus, "Please select a payable")

                Exit Sub
            End If

            ' A row whose description starts with "DELETED " counts as already removed and is
            ' refused below without asking.
            booDeleted = CStr(Me.ARS010qgrdSetUp.GetCellValue(C_GARS10_DESC, intCurrentRow)).StartsWith("DELETED ")

            ' The confirmation text joins the row's type and number, e.g. "Delete AR 000123?". The
            ' number also completes the key, so with strARKey "1224" strKey becomes "1224000123".
            strRev = CStr(Me.ARS010qgrdSetUp.GetCellValue(C_GARS10_TYPE, intCurrentRow))
            strMsgBody = strRev
            strRev = CStr(Me.ARS010qgrdSetUp.GetCellValue(C_GARS10_NUMBER, intCurrentRow))
            strMsgBody = strMsgBody & " " & strRev
            strMsgTitle = "Delete Record?"
            strMsgBody = "Delete " & strMsgBody & "?"

            strKey = strARKey & strRev

            If booDeleted Then
                modValidations.StatusBarSetMSG(Me.tslStatus, "Payable has been already deleted!")
                Exit Sub

            ElseIf MsgBox(strMsgBody, MsgBoxStyle.Question + MsgBoxStyle.YesNo, strMsgTitle) =
                    MsgBoxResult.Yes Then

                ' booServerResponse is reset before each send and handed to
                ' Generic.ServerResponse; a False result from that call is reported as a timeout.
                booServerResponse = False

                ' The first command, 53/06 for XR rows and 53/07 otherwise, is the activity check.
                ' XR rows keep strKey built from strARKey; other rows switch to strXRKey plus the
                ' number for this step.
                If CStr(Me.ARS010qgrdSetUp.GetCellValue(C_GARS10_TYPE, intCurrentRow)) = "XR" Then

                    strSend = EntryPoint._MySocketProxy.SendCommand(New ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo,
                                                                       "53", "06", "00", "N", strKey))
                Else
                    strKey = strXRKey & strRev
                    strSend = EntryPoint._MySocketProxy.SendCommand(New ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo,
                                                                       "53", "07", "00", "N", strKey))
                End If

                If Generic.ServerResponse(booServerResponse) Then
                    ' booValidRecord True after the check means activity was found, so the record
                    ' is kept.
                    If booValidRecord Then

                        modValidations.StatusBarSetMSG(Me.tslStatus,
                                    "Receivable has activity.  Cannot delete.")

                        Exit Sub

                    Else

                        'Now delete the Expected
                        booServerResponse = False

                        ' The delete itself uses 53/10 for XR rows and 53/11 otherwise. Non-XR
                        ' rows switch strKey back to strARKey plus the number, so both row types
                        ' send the current-year key here.
                        If CStr(Me.ARS010qgrdSetUp.GetCellValue(C_GARS10_TYPE, intCurrentRow)) = "XR" Then

                            strSend = EntryPoint._MySocketProxy.SendCommand(New ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo,
                                                                               "53", "10", "00", "N", strKey))
                        Else
                            strKey = strARKey & strRev
                            strSend = EntryPoint._MySocketProxy.SendCommand(New ServerCommandInfo(EntryPoint._MySocketProxy.TaskInfo,
                                                                               "53", "11", "00", "N", strKey))
                        End If

                        If Generic.ServerResponse(booServerResponse) Then
                            If booValidRecord Then

                                ' On success the server's strRetMsg is shown and the grid's
                                ' CurrentRow is removed; arrDARExpected010 is not touched here.
                                modValidations.StatusBarSetMSG(Me.tslStatus, strRetMsg)
                                Me.ARS010qgrdSetUp.RemoveRow(Me.ARS010qgrdSetUp.CurrentRow)

                            Else
                                modValidations.StatusBarSetMSG(Me.tslStatus,
                                            "Error occurred attempting delete, contact System Administrator")

                                Exit Sub
                            End If
                        Else
                            modValidations.StatusBarSetMSG(Me.tslStatus,
                                        "Timeout occurred validating Key Field")

                            Exit Sub
                        End If
                    End If
                Else
                    modValidations.StatusBarSetMSG(Me.tslStatus,
                                "Timeout occurred validating Key Field")

                    Exit Sub
                End If
            End If
        End If

    End Sub
#End Region


#Region " Add Routines "
    ''' <summary>
    ''' Appends a fresh D_AR_EXPECTED to arrDARExpected010 and opens frmArSetup in Add mode on it.
    ''' The entry is created before the dialog opens, so it stays in the array whatever the dialog
    ''' does.
    ''' </summary>
    Private Sub AddExpectedReceivables()
        Dim intIndex As Integer
        Dim tmpFormType As String

        Try
            ' Grows the array by one. A Nothing or empty array becomes a one-element array with
            ' index 0; an array of length 3 is ReDim Preserve'd to indices 0 to 3, and the new
            ' entry goes at 3. Any exception while resizing falls back to a new one-element array,
            ' dropping earlier entries.
            If arrDARExpected010 Is Nothing OrElse
                arrDARExpected010.Length = 0 Then

                intIndex = 0
                ReDim arrDARExpected010(intIndex)
            Else
                intIndex = arrDARExpected010.Length
                ReDim Preserve arrDARExpected010(intIndex)
            End If
        Catch
            intIndex = 0
            ReDim arrDARExpected010(intIndex)
        End Try

        arrDARExpected010(intIndex) = New D_AR_EXPECTED

        ' The district and year fields, both own and reference, start from the logged-in user's
        ' values.
        arrDARExpected010(intIndex).DiNo = UserDiNo
        arrDARExpected010(intIndex).RefDist = UserDiNo
        arrDARExpected010(intIndex).RefYear = UserYear
        arrDARExpected010(intIndex).YrNo = UserYear
        arrDARExpected010(intIndex).DateStamp = Now


        ' ARS010TYPE picks the form type and defaults to "1": "1" gives AR, and any other stored
        ' value gives XR.
        Dim strValue As String = QSSXDSProxy.SettingValue("GENERAL", "ARS010TYPE", CStr(1))

        If strValue = "1" Then
            tmpFormType = "AR"

        Else
            tmpFormType = "XR"
        End If

        ' ARS010VIARESERVE likewise defaults to "1", which sets Kind "2"; any other value sets
        ' Kind "1".
        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS010VIARESERVE", CStr(1))

        If strValue = "1" Then
            arrDARExpected010(intIndex).Kind = "2"
        Else
            arrDARExpected010(intIndex).Kind = "1"
        End If


        Dim frmChildForm As New frmArSetup
        ' ShowDialog blocks until the child closes, and the form is disposed right after.
        frmChildForm.LoadParms(OptionType.Add, tmpFormType, arrDARExpected010(intIndex))
        frmChildForm.ShowDialog()
        frmChildForm.Dispose()

    End Sub

#End Region


#Region " Change Routines "

    ''' <summary>
    ''' Runs only when the ARS010 tab is in Change or Inspect, and opens the row's receivable in
    ''' that mode when the user has the right for its type.
    ''' </summary>
    Private Sub ChangeExpectedReceivables(ByVal RowIndex As Integer)
        Dim tmpFormType As String
        Dim objArExpected As D_AR_EXPECTED
        Dim intCurrentRow As Integer


        modValidations.StatusBarClearMsg(Me.tslStatus)

        ' Add and Delete modes do nothing here, and RowIndex -1 also returns at once.
        If (Tabstates.ARS010 = OptionType.Change) Or (Tabstates.ARS010 = OptionType.Inspect) Then

            If RowIndex = -1 Then
                Exit Sub
            End If

            If Me.ARS010qgrdSetUp.Rows(RowIndex).Tag IsNot Nothing Then

                objArExpected = CType(Me.ARS010qgrdSetUp.Rows(RowIndex).Tag, D_AR_EXPECTED)

                ' The receivable's type, AR or XR, is read from its trimmed Filler field.
                tmpFormType = Trim(objArExpected.Filler)

                Dim frmChildForm As New frmArSetup

                If Tabstates.ARS010 = OptionType.Change Then
                    ' The deleted check reads the description in the grid's current row, found
                    ' through GetCurrentRow, rather than the row at RowIndex.
                    intCurrentRow = Me.ARS010qgrdSetUp.GetCurrentRow()

                    If CStr(Me.ARS010qgrdSetUp.GetCellValue(C_GARS10_DESC, intCurrentRow)).StartsWith("DELETED ") Then
                        modValidations.StatusBarSetMSG(Me.tslStatus, "Payable has been deleted. Cannot change!")
                        Exit Sub
                    End If


                    ' Without the change right for the row's type, the method returns without a
                    ' message. A type other than AR or XR skips LoadParms but still reaches
                    ' ShowDialog.
                    If tmpFormType = "AR" Then
                        If _canChangeARS010 Then
                            frmChildForm.LoadParms(OptionType.Change, tmpFormType, objArExpected)
                        Else
                            Exit Sub
                        End If

                    ElseIf tmpFormType = "XR" Then
                        If _canChangeARS011 Then
                            frmChildForm.LoadParms(OptionType.Change, tmpFormType, objArExpected)
                        Else
                            Exit Sub
                        End If

                    End If


                    frmChildForm.ShowDialog()
                    frmChildForm.Dispose()

                ElseIf (tmpFormType = "AR" AndAlso _canInspectARS010) OrElse (tmpFormType = "XR" AndAlso _canInspectARS011) Then
                    frmChildForm.LoadParms(OptionType.Inspect, tmpFormType, objArExpected)
                    frmChildForm.ShowDialog()
                    frmChildForm.Dispose()
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Opens frmPostReceipts for an ARS020 row, passing the Tag's record, its trimmed Filler as the
    ''' type, 0 and the QuickChange value. Rows at -1 or without a Tag are ignored, and the dialog
    ''' is owned by this form.
    ''' </summary>
    Private Sub ChangePostReceipts(ByVal RowIndex As Integer)
        Dim ExpectedSearchInfo As D_AR_EXPECTED
        Dim tmpFormType As String

        If RowIndex <> -1 AndAlso
                Me.ARS020qgrdPostRecs.Rows(RowIndex).Tag IsNot Nothing Then

            ExpectedSearchInfo = DirectCast(Me.ARS020qgrdPostRecs.Rows(RowIndex).Tag, D_AR_EXPECTED)
            tmpFormType = Trim(ExpectedSearchInfo.Filler)

            Dim frmChildForm As New frmPostReceipts
            frmChildForm.LoadParms(tmpFormType, ExpectedSearchInfo, 0, QuickChange)
            frmChildForm.ShowDialog(Me)
            frmChildForm.Dispose()
        End If

    End Sub

#End Region


    Private Sub DevTest()
        ' This testing was to see if dependencies were correct by adding the involved class
        ' to this project.

        Try
            ' Each Try block fills every property of one record type with fixed values. Exceptions
            ' are swallowed, so a failure in the first block does not stop the second, and both
            ' objects are discarded.
            Dim X As New D_AR_RECEIVED("")
            X.Acctclass = New String("1"c, 50)
            X.Amount = 2
            X.AuditDate = #12:00:00 AM#
            X.AuditId = "develop!"
            X.AuditTime = 86399
            X.DateEnt = Now
            X.DateStamp = Today
            X.DebitObjt = "88888888"
            X.DebitObjtFlag = "F"
            X.Deposit = "666666"
            X.Desc = "descriptionDESCRIPTIONdescribe"
            X.DiNo = UserDiNo
            X.Filler = "fillerfiller"
            X.GlOb = "99999999"
            X.Kind = "K"
            X.No = "123456"
            X.PostType = "P"
            X.ReconAmount = 8765432109876.54D
            X.ReconOb = "77777777"
            X.RefDist = UserDiNo
            X.RefYear = "28"
            X.UseXrGlObFlag = "U"
            X.YrNo = "29"
        Catch ex2 As Exception

        End Try

        Try
            Dim X As New AR_RECEIVED("")
            X.Acctclass = New String("1"c, 50)
            X.Amount = 2
            X.AuditDate = #12:00:00 AM#
            X.AuditId = "devuser1"
            X.AuditTime = 86399
            X.DateEnt = Now
            X.DateStamp = Today
            X.DebitObjt = "88888888"
            X.DebitObjtFlag = "F"
            X.Deposit = "666666"
            X.Desc = "descriptionDESCRIPTIONdescribe"
            X.DiNo = UserDiNo
            X.Filler = "fillerfiller"
            X.GlOb = "99999999"
            X.Kind = "K"
            X.No = "123456"
            X.PostType = "P"
            X.ReconAmount = 9876.54D
            X.ReconOb = "77777777"
            X.RefDist = UserDiNo
            X.RefYear = "28"
            X.UseXrGlObFlag = "U"
            X.YrNo = "29"
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Shows the current option's name in tspOption. Values outside the four OptionType cases leave
    ''' the text unchanged.
    ''' </summary>
    Protected Friend Sub SetOption(ByVal Optionin As Integer)

        Try
            Select Case Optionin
                Case OptionType.Add
                    Me.tspOption.Text = "Add"
                Case OptionType.Change
                    Me.tspOption.Text = "Change"
                Case OptionType.Delete
                    Me.tspOption.Text = "Delete"
                Case OptionType.Inspect
                    Me.tspOption.Text = "Inspect"
                Case Else
            End Select
        Catch ex As Exception
            ' Errors are not rethrown; Debugger.Break is called instead.
            Debugger.Break()
        End Try
    End Sub

    ''' <summary>
    ''' Writes a message straight to the status label, with the same Debugger.Break handling as
    ''' SetOption.
    ''' </summary>
    Protected Friend Sub DisplayStatus(ByVal message As String)
        Try
            Me.tslStatus.Text = message
        Catch ex As Exception
            Debugger.Break()
        End Try
    End Sub


#Region "REGISTRY SPECIFIC ROUTINES"


    'add options settings for each screen, to record logoff info


    Protected Friend Sub SaveSettings()

        ' When booClearSettingsOnExit is set, only a single update with an empty section and key
        ' and the value "True" is queued and committed, and no layout is saved.
        If booClearSettingsOnExit Then

            QSSXDSProxy.AddSettingsUpdate("", "", "", CStr(True), False)
            QSSXDSProxy.UpdateSettings()
        Else

            Dim intCntr As Integer
            Dim strCurrentIndex As String
            Dim strColLoc As String
            Dim strLocSize As String = ""


            'Save Main Form Location and Size
            Generic.SaveFormLocSize(Me, strLocSize)

            ' The queued updates are committed together by UpdateSettings at the end.
            QSSXDSProxy.AddSettingsUpdate("GENERAL", "FRMMAINLOCSIZE", strLocSize, "main form - LOCSIZE", True)
            'save ARS010qgrdSetUp column order
            For intCntr = 0 To EntryPoint._frmMain.ARS010qgrdSetUp.ColumnCount - 1
                ' Each column's DisplayIndex is stored under a key ending in its Index. For
                ' example, column 2 shown first is saved as "frmMain-ARS010qgrdSetUp2" = "0".
                ' ApplySettings reads the same keys.
                strColLoc = CStr(EntryPoint._frmMain.ARS010qgrdSetUp.Columns(intCntr).DisplayIndex)
                strCurrentIndex =
                   CStr(EntryPoint._frmMain.ARS010qgrdSetUp.Columns(intCntr).Index)

                QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain-ARS010qgrdSetUp" & strCurrentIndex, strColLoc, "main form - Column Index", False)
            Next

            'save ARS020qgrdPostRecs column order
            For intCntr = 0 To EntryPoint._frmMain.ARS020qgrdPostRecs.ColumnCount - 1
                strColLoc = CStr(EntryPoint._frmMain.ARS020qgrdPostRecs.Columns(intCntr).DisplayIndex)
                strCurrentIndex = CStr(EntryPoint._frmMain.ARS020qgrdPostRecs.Columns(intCntr).Index)

                ' The post-receipts grid uses the same scheme, with keys prefixed
                ' "frmMain-ARS020qgrdPostRecs".
                QSSXDSProxy.AddSettingsUpdate("GENERAL", "frmMain-ARS020qgrdPostRecs" & strCurrentIndex, strColLoc, "main form - Column Index", False)
            Next

            QSSXDSProxy.UpdateSettings()

        End If

    End Sub


    ''' <summary>
    ''' Restores what SaveSettings stored, plus the search options, reading each value with a
    ''' default that applies when no setting exists.
    ''' </summary>
    Friend Sub ApplySettings()

        Dim intCntr As Integer
        Dim strCurrentIndex As String

        Dim strLocSize As String = ""

        'Apply Main Form Location and Size
        Generic.ApplySettingFormLocSize(strLocSize, "FRMMAINLOCSIZE")

        ' With no stored value, the form falls back to position 0,0 and size 958 by 654.
        If strLocSize = "" Then

            'new default position and size
            strLocSize = "0" & "," & "0" & "," & "958" & "," & "654"
            'end new point * end new size

        End If

        Generic.SetupFormLocSize(Me, strLocSize, False)

        'Apply ARS010qgrdSetUp column order
        For intCntr = 0 To EntryPoint._frmMain.ARS010qgrdSetUp.ColumnCount - 1
            ' A missing key defaults to the column's own index, so an unsaved layout keeps design
            ' order. A stored value that is not an integer throws from CInt.
            strCurrentIndex = CStr(intCntr)

            EntryPoint._frmMain.ARS010qgrdSetUp.Columns(intCntr).DisplayIndex =
                CInt(QSSXDSProxy.SettingValue("GENERAL", "frmMain-ARS010qgrdSetUp" & strCurrentIndex, strCurrentIndex))
        Next

        'Apply ARS020qgrdPostRecs column order
        For intCntr = 0 To EntryPoint._frmMain.ARS020qgrdPostRecs.ColumnCount - 1
            strCurrentIndex = CStr(intCntr)

            EntryPoint._frmMain.ARS020qgrdPostRecs.Columns(intCntr).DisplayIndex =
                CInt(QSSXDSProxy.SettingValue("GENERAL", "frmMain-ARS020qgrdPostRecs" & strCurrentIndex, strCurrentIndex))
        Next

        ' DEFAULTTAB defaults to 0, the first tab, and the value is passed to SelectTab as an
        ' index.
        Dim strValue As String = QSSXDSProxy.SettingValue("GENERAL", "DEFAULTTAB", CStr(0))
        SSTMain.SelectTab(CInt(strValue))
        'end get forms tab settings


        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHAR", CStr(1))


        ' Each checkbox setting defaults to "1", and the box is checked only when the value is
        ' exactly "1".
        If strValue = "1" Then
            EntryPoint._frmMain.ARS010chkTypeAR.Checked = True
        Else
            EntryPoint._frmMain.ARS010chkTypeAR.Checked = False
        End If

        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHXR", CStr(1))

        If strValue = "1" Then
            EntryPoint._frmMain.ARS010chkTypeXR.Checked = True
        Else
            EntryPoint._frmMain.ARS010chkTypeXR.Checked = False
        End If

        ' The quick option selects XR only when AR is unchecked and XR is checked; every other
        ' mix, including both unchecked, selects AR.
        If Not EntryPoint._frmMain.ARS010chkTypeAR.Checked AndAlso EntryPoint._frmMain.ARS010chkTypeXR.Checked Then
            EntryPoint._frmMain.optQuickAR01.Checked = False
            EntryPoint._frmMain.optQuickXR01.Checked = True
        Else
            EntryPoint._frmMain.optQuickXR01.Checked = False
            EntryPoint._frmMain.optQuickAR01.Checked = True
        End If

        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHRESERVE", CStr(1))

        If strValue = "1" Then
            EntryPoint._frmMain.ARS010chkViaReserve.Checked = True
        Else
            EntryPoint._frmMain.ARS010chkViaReserve.Checked = False
        End If

        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS010SEARCHREVENUE", CStr(1))

        If strValue = "1" Then
            EntryPoint._frmMain.ARS010chkViaRevenue.Checked = True
        Else
            EntryPoint._frmMain.ARS010chkViaRevenue.Checked = False
        End If
        'end get ARS010 checkbox settings


        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHAR", CStr(1))


        If strValue = "1" Then
            EntryPoint._frmMain.ARS020chkTypeAR.Checked = True
        Else
            EntryPoint._frmMain.ARS020chkTypeAR.Checked = False
        End If

        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHXR", CStr(1))

        If strValue = "1" Then
            EntryPoint._frmMain.ARS020chkTypeXR.Checked = True
        Else
            EntryPoint._frmMain.ARS020chkTypeXR.Checked = False
        End If

        ' The ARS020 quick options follow the same rule.
        If Not EntryPoint._frmMain.ARS020chkTypeAR.Checked AndAlso EntryPoint._frmMain.ARS020chkTypeXR.Checked Then
            EntryPoint._frmMain.optQuickAR02.Checked = False
            EntryPoint._frmMain.optQuickXR02.Checked = True
        Else
            EntryPoint._frmMain.optQuickXR02.Checked = False
            EntryPoint._frmMain.optQuickAR02.Checked = True
        End If


        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHRESERVE", CStr(1))

        If strValue = "1" Then
            EntryPoint._frmMain.ARS020chkViaReserve.Checked = True
        Else
            EntryPoint._frmMain.ARS020chkViaReserve.Checked = False
        End If


        strValue = QSSXDSProxy.SettingValue("GENERAL", "ARS020SEARCHREVENUE", CStr(1))

        If strValue = "1" Then
            EntryPoint._frmMain.ARS020chkViaRevenue.Checked = True
        Else
            EntryPoint._frmMain.ARS020chkViaRevenue.Checked = False
        End If
        'end get ARS020 checkbox settings


    End Sub


#End Region

End Class
