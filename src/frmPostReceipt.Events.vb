Imports System.ComponentModel
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.TELTANORNetBase.TELTANORGlobal
Imports TELTANORSystem.TELTANORNetBase.CoreRoutines
Imports TELTANORSystem.TELTANORNetBase.TELTANORClass

Partial Public Class frmPostReceipt
    Inherits System.Windows.Forms.Form

    Private Sub frmPostReceipt_Load(sender As Object, _
               e As EventArgs) Handles MyBase.Load

        mnuDEVELOPER.Visible = False
        CloseProgress()
        UpdateDateTimeInfo()
        SetupMenuIcons()
        SetupToolbar()
        SetUpOtherIcons()

        RegisterEventDelegates()
        ApplySettings()

        SetupFormCaption(Me, "GLAR - Receipt Detail", UserDiNo & " - " & UserDiName, "TELTANOR/OASIS")
        ' Loading values can still raise change events after this. Shown clears IsDirty again.
        IsDirty = False

    End Sub

    Private Sub ApplySettings()
        Try
            Dim FormPosSize As String = ""
            ApplySettingFormLocSize(FormPosSize, "FRMPOSTRECEIPTLOCSIZE")
            ' With no saved setting, the form opens at 0,0 with a size of 988 by 611. Errors here
            ' are swallowed so the form still loads.
            If FormPosSize = "" Then
                FormPosSize = "0" + "," + "0" + "," + _
                                "988" + "," + "611"
            End If
            SetupFormLocSize(Me, FormPosSize, False)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub SaveSettings()
        Dim FormPosSize As String = ""
        SaveFormLocSize(Me, FormPosSize)
        ' now make sure of maint in settingsupdate table for next time
        QSSXDSProxy.AddSettingsUpdate("GENERAL", "FRMPOSTRECEIPTLOCSIZE", _
                        FormPosSize, "frmPostReceipt - LOCSIZE", True)
        ' The size is queued under the same FRMPOSTRECEIPTLOCSIZE key that ApplySettings reads,
        ' then written.
        QSSXDSProxy.UpdateSettings()
    End Sub

    Private Sub tsMain_ItemClicked(sender As Object, _
                    e As System.Windows.Forms.ToolStripItemClickedEventArgs) _
                    Handles tsMain.ItemClicked
        cmdCentral(e.ClickedItem.Text)
    End Sub
    Private Sub rdoFinal_Click(sender As Object, _
              e As EventArgs) Handles rdoFinal.Click
        ' Click can fire without a change of state, so this only acts when Final is actually
        ' checked.
        If rdoFinal.Checked Then
            qtxtpOUObject.Enabled = True
            qtxtpOUObject.Editable = True
            '' cannot do rest, need to wait for user input
            Dim tmpOUO As Decimal
            ' when CType, changed to Decimal, so should the SD13M file
            Dim tmpStart As Integer
            Dim tmpLen As Integer

            ' For XR items, a revenue receipt uses ARObjt. Otherwise the object comes from the
            ' object segment of the entered account.
            If pARTypein = "XR" Then
                '   pulldown on Revenue, set to sd13m.ARObjt else grab obj from acct
                If chkRevenue.Checked Then
                    qtxtpOUObject.Text = ARObjt
                Else
                    ' AcFieldStart and ObjectLoc are 1-based, so both get 1 subtracted for the
                    ' 0-based arrays and Substring. Example: a start of 5 and a length of 4 take
                    ' the 5th to 8th characters of the account. The account text must reach that
                    ' far or Substring throws.
                    tmpStart = tmpDistrict.AcFieldStart(tmpDistrict.ObjectLoc - 1) - 1
                    tmpLen = tmpDistrict.AcFieldLen(tmpDistrict.ObjectLoc - 1)
                    qtxtpOUObject.Text = qActAccount.ClipText.Substring(tmpStart, tmpLen)
                End If
            Else
                '' need to dynamically get the object from where entered
                ' now make generic using FMAC
                If booFMAC Then
                    tmpStart = tmpDistrict.AcFieldStart(tmpDistrict.ObjectLoc - 1) - 1
                    tmpLen = tmpDistrict.AcFieldLen(tmpDistrict.ObjectLoc - 1)
                    qtxtpOUObject.Text = qActAccount.ClipText.Substring(tmpStart, tmpLen)
                Else
                    qtxtpOUObject.Text = ARObjt
                End If
            End If

            '' also display objDesc and set - object needs to be 1 prior to 
            'changed event pick up obj desc so not repeated logic - validation needs to be checked after event fires and modified text = object, 
            'by time it fires, objDesc changed so not get validation from tab out
            Dim strMsg As String = ""
            ' if ok to have blank, the focus loops and have to ctrl-alt-del to get out!!!!!
            If CheckObject(qtxtpOUObject.Text, objDistrict, strMsg) Then
                lblOUObject.Text = objCAFieldDef.Name
            Else
                lblOUObject.Text = ""
            End If

            '' instead of set to left, set amounts here
            If qmnypAmount.Text.Trim = "" Then Return
            '' need to redo the math in case change between partial and final 
            If pStatein = OptionType.Add Then
                'to get amounts, pick up remaining first - 
                tmpOUO = CDec(qmnyRemaining.Text) - CDec(qmnypAmount.Text)
                ' The format gives two decimals with thousands separators. Example: 1234.5 shows
                ' as "1,234.50" and -20 as "-20.00".
                qmnypOUAmount.Text = String.Format("{0:##,###,##0.00}", tmpOUO)

            ElseIf pStatein = OptionType.Change Then
                ' need to subtract the previous value from it first, nothing with qmnypAmount
                '' add back in amount then subtract it - may have changed from 1 one receipt to another receipt
                Dim tmpRem As Decimal
                Dim tmpNew As Decimal
                ' If parsing fails, tmpRem stays 0, so the over/under becomes the negated amount.
                Decimal.TryParse(qmnyRemaining.Text, tmpRem)
                tmpNew = CDec(qmnypAmount.Text)
                tmpOUO = tmpRem - tmpNew
                qmnypOUAmount.Text = String.Format("{0:##,###,##0.00}", tmpOUO)

            End If
        End If

    End Sub

    Private Sub rdoPartial_Click(sender As Object, _
              e As EventArgs) Handles rdoPartial.Click
        If rdoPartial.Checked Then
            ' A partial receipt has no over/under, so the object is reset through strObjFormat,
            ' the amount and description are cleared, and the field is locked.
            qtxtpOUObject.Text = String.Format(strObjFormat, CType("00000000", Integer))
            lblOUObject.Text = ""
            qmnypOUAmount.Text = ""
            qtxtpOUObject.Enabled = False
            qtxtpOUObject.Editable = False
        End If

    End Sub


    Private Sub qmnypAmount_Validating(sender As Object, _
               e As CancelEventArgs) Handles qmnypAmount.Validating

        If qmnypAmount.Text.Trim <> "" Then
            ' A True result from CheckNumeric means the value is bad. Cancelling keeps focus in
            ' the amount field.
            If CheckNumeric(tslStatus, qmnypAmount.Text, 0D, 0D, False, "Field") Then
                e.Cancel = True
            Else
                ' Reformatting changes Text, which raises TextChanged and marks the form dirty.
                qmnypAmount.Text = String.Format("{0:##,###,##0.00}", CType(qmnypAmount.Text, Decimal))
            End If
        End If

        Dim tmpOUO As Decimal

        ' need to redo the math in case change between partial and final 
        If rdoFinal.Checked Then
            If qmnypAmount.Text.Trim <> "" Then
                ' A blank remaining amount is treated as 0.00 so that CDec below does not throw.
                If qmnyRemaining.Text.Trim = "" Then
                    qmnyRemaining.Text = "0.00"
                End If

                If pStatein = OptionType.Add Then
                    'to get amounts, pick up remaining first - 
                    tmpOUO = CDec(qmnyRemaining.Text) - CDec(qmnypAmount.Text)
                    qmnypOUAmount.Text = String.Format("{0:##,###,##0.00}", tmpOUO)

                ElseIf pStatein = OptionType.Change Then
                    ' need to subtract the previous value from it first, nothing with qmnypAmount
                    '' add back in amount then subtract it - may have changed from 1 one receipt to another receipt
                    Dim tmpRem As Decimal
                    Dim tmpNew As Decimal
                    Decimal.TryParse(qmnyRemaining.Text, tmpRem)
                    tmpNew = CDec(qmnypAmount.Text)
                    tmpOUO = tmpRem - tmpNew
                    qmnypOUAmount.Text = String.Format("{0:##,###,##0.00}", tmpOUO)

                End If
            End If
        End If


    End Sub

    Private Sub mnuSaveandExit_Click(sender As Object, _
           e As EventArgs) Handles mnuSaveandExit.Click
        cmdCentral("SaveandExit")

    End Sub

    Private Sub mnuSaveandStay_Click(sender As Object, _
            e As EventArgs) Handles mnuSaveandStay.Click
        cmdCentral("SaveandStay")
    End Sub

    Private Sub mnuCancel_Click(sender As Object, _
           e As EventArgs) Handles mnuCancel.Click
        cmdCentral("Cancel")
    End Sub

    Private Sub mnuPrintScreen_Click(sender As Object, _
           e As EventArgs) Handles mnuPrintScreen.Click
        cmdCentral("PrintScreen")
    End Sub

    Private Sub mnuPrev_Click(sender As Object, _
           e As EventArgs) Handles mnuPrev.Click
        cmdCentral("Prev")
    End Sub

    Private Sub mnuNext_Click(sender As Object, _
                  e As EventArgs) Handles mnuNext.Click
        cmdCentral("Next")
    End Sub

    Private Sub mnuExit_Click(sender As Object, _
               e As EventArgs) Handles mnuExit.Click
        cmdCentral("Cancel")
    End Sub


    Private Sub qtxtpOUObject_Validating(sender As Object, _
              e As CancelEventArgs) Handles qtxtpOUObject.Validating
        ' per acctpkfm.emb 
        ' for SGF program, changed from accepting a blank to putting in unused_object
        'for SRTS, changed from accepting a blank to putting in unused object when receipt error
        ' this also avoids not going back OK in arother program
        Dim strMsg As String = ""
        StatusBarClearMsg(tslStatus)

        ' CheckObject must run first because it fills objCAFieldDef, which the GL type test and
        ' the label below read.
        If CheckObject(qtxtpOUObject.Text, objDistrict, strMsg) = False Then
            e.Cancel = True
            DisplayStatus("Invalid Object: " & strMsg)
            lblOUObject.Text = ""
            Return
        End If

        ' Over/under cannot post to a cash (CA) or control (CT) object. Validation is cancelled so
        ' focus stays here.
        If objCAFieldDef.GlType = "CT" Or objCAFieldDef.GlType = "CA" Then
            e.Cancel = True
            DisplayStatus("Cannot be a Cash or Control Object")
            Return
        End If
        lblOUObject.Text = objCAFieldDef.Name

    End Sub

    Private Sub AboutToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutToolStripMenuItem.Click
        TELTANORSystem.GUI.GlobalDialogs.TELTANORAbout.LaunchAbout()
    End Sub

    Private Sub qmnypAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        qnbrpDepositNo.TextChanged, qtxtpOUObject.TextChanged, _
        qmnypAmount.TextChanged, qtxtpDesc.TextChanged
        ' Inspect mode is read-only, so edits there never mark the form dirty.
        If pStatein <> OptionType.Inspect Then
            IsDirty = True
        End If

    End Sub


    Private Sub qdtepDate_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles qdtepDate.ValueChanged
        If pStatein <> OptionType.Inspect Then
            IsDirty = True
        End If

    End Sub

    ''' <summary>
    ''' Both radio buttons share this handler. One switch raises it twice, once for the button
    ''' cleared and once for the button set.
    ''' </summary>
    Private Sub rdoPartial_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rdoFinal.CheckedChanged, rdoPartial.CheckedChanged
        If pStatein <> OptionType.Inspect Then
            IsDirty = True
        End If

    End Sub

    Private Sub frmPostReceipt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' force / reset IsDirty back to false  - causes dirty
        IsDirty = False

    End Sub

    Private Sub DisplayStatus(ByVal msg As String)
        ' this instead of centraldordisplaystatus when called from CheckObject to write page and item
        Try

            Try
                ' Only the text before the first "|" is shown, so the page and item parts of
                ' CheckObject messages are dropped.
                If msg IsNot Nothing AndAlso msg.Contains("|") Then
                    msg = Split(msg, "|")(0)
                End If
            Catch ex As Exception

            End Try

            StatusBarSetMSG(tslStatus, msg)
            ' The owner may not be a frmPostReceipts. TryCast then gives Nothing and only this
            ' form and the main form get the message.
            pfrmPostReceipts = TryCast(Me.Owner, frmPostReceipts)
            If pfrmPostReceipts IsNot Nothing Then
                StatusBarSetMSG(pfrmPostReceipts.tslStatus, msg)
            End If
            ' The message is also shown on the main form, and any failure here is swallowed.
            StatusBarSetMSG(_frmMain.tslStatus, msg)
            ' don't focus because class not passed and can't even set broker as public
            ' 5/10/2016 but changed to checking above!
        Catch ex As Exception

        End Try

    End Sub

    Private Sub qtxtpDesc_Validated(ByVal sender As Object, ByVal e As EventArgs) Handles qtxtpDesc.Validated
        Dim tmpTextbox As TELTANORSystem.GUI.Controls.TELTANORTextBox = CType(sender, TELTANORSystem.GUI.Controls.TELTANORTextBox)
        ' Linefeed (\n) 	10 / 0x0A
        ' Carriage Return (\r) 13 / 0x0D
        ' Tab (\t) 9 / 0x09
        Dim strStrip As String = StripChars(tmpTextbox.Text, {9, 10, 13})
        ' Text is only assigned when tab, LF or CR characters were removed. This avoids a
        ' TextChanged that would mark an unchanged description dirty.
        If tmpTextbox.Text <> strStrip Then
            tmpTextbox.Text = strStrip  'localse activated
        End If
    End Sub


    Private Sub qActAccount_PseudoModeChanged(sender As Object, pseudo As Boolean) Handles qActAccount.PseudoModeChanged
        Try
            ' The district account title is restored only when leaving pseudo mode.
            If Not pseudo Then
                qActAccount.AcctTitle = objDistrict.AcctTitle
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub qActAccount_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles qActAccount.Validating
        ' qActAccount.SelectedIndex = -1 can be set any time in code and it fires - do not catch
        ' also if class in combo set to click in combo, fires
        ' also fires on form load when already populated
        Dim Pseudo As String
        StatusBarClearMsg(tslStatus)

        If qActAccount.PseudoMode Then
            Pseudo = GetAccountByPseudo(qActAccount.Text, UserDiNo)
            ' A result of "-1" means the lookup failed, so the account mode is left as it is and
            ' focus goes back to the field.
            If Pseudo = "-1" Then
                StatusBarSetMSG(tslStatus, "Error occured retrieving Account by Pseudo Code")
                qActAccount.Focus()
            Else
                qActAccount.ToggleAccountMode()
                qActAccount.AcctTitle = qActAccount.CurrGLDSYSDistrict.AcctTitle
                If _MySocketProxy.ServerDataType = "QDBI" Then
                    ' Mid is 1-based and strips a fixed prefix from the pseudo lookup result: 7
                    ' characters for QDBI, 4 otherwise. Example: on QDBI a trimmed length of 20
                    ' gives Mid(Pseudo, 8, 13), which is characters 8 to 20.
                    qActAccount.ClipText = Mid(Pseudo, 8, Len(Trim(Pseudo)) - 7)
                Else
                    qActAccount.ClipText = Mid(Pseudo, 5, Len(Trim(Pseudo)) - 4)
                End If
            End If
        End If

    End Sub


    Private Delegate Sub UpdateAcctClassClipText(ByVal clipText As String)

    Private Sub cmsStatus_Clear_Click(sender As Object, e As EventArgs) Handles cmsStatus_Clear.Click
        Try
            tslStatus.Text = ""
        Catch ex As Exception

        End Try

    End Sub

    Private Sub cmsStatus_Copy_Click(sender As Object, e As EventArgs) Handles cmsStatus_Copy.Click
        Try
            ' SetText throws on an empty status text. The Catch absorbs that, so the clipboard is
            ' left cleared.
            My.Computer.Clipboard.Clear()
            My.Computer.Clipboard.SetText(tslStatus.Text)
        Catch ex As Exception

        End Try

    End Sub

    Private Sub tslStatus_MouseUp(sender As Object, e As MouseEventArgs) Handles tslStatus.MouseUp
        Try
            cmsStatus.Show(New System.Drawing.Point(System.Windows.Forms.Cursor.Position.X, System.Windows.Forms.Cursor.Position.Y))
        Catch ex As Exception

        End Try
    End Sub

End Class
