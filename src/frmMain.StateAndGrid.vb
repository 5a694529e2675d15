' Part of the main form that drives two tabs, ARS010 and ARS020. It works out the user's add,
' change, delete and inspect rights, enables or disables the toolbar buttons and menu items for
' the selected tab's current state, fills each tab's grid from its record array, and routes
' commands. SetState records a tab's state in Tabstates; for ARS010 it then requests and retrieves
' the module's security before computing the rights into the form's _can fields, which cmdAdd
' later reads. LoadARSetUpGrid turns arrDARExpected010 or arrDARExpected020 into grid rows. It
' either rebuilds the grid or, when QuickChange or QuickSearch is set, updates matching rows in
' place. Every command passes through cmdCentral, which refuses to start one while another is
' still running.
Imports TELTANORSystem.BPO
Imports TELTANORSystem.DateControl
Imports TELTANORSystem.GUI.Controls
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Enumerations

Imports TELTANORSystem.CommonReports
Imports TELTANORSystem.String

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
    Implements ITerminator

    'Flags

    ' the following logic is portable to MDI central forms

#Region "user security routines"

    ''' <summary>
    ''' Each flag is True only when the module enables the screen (enabled flag "Y") and the user's
    ''' record for that screen has both access_flag and delete_flag "Y". AndAlso stops at the first
    ''' test that fails, so UserSecurity is not read for a screen the module has disabled. Because
    ''' every argument is Optional ByRef, a caller can pass only the flags it needs; the rest are
    ''' still computed and then discarded.
    ''' </summary>
    Public Sub CanDeleteARS(Optional ByRef canDeleteARS010 As Boolean = False, Optional ByRef canDeleteARS011 As Boolean = False, Optional ByRef canDeleteARS020 As Boolean = False, Optional ByRef canDeleteARS021 As Boolean = False)

        canDeleteARS010 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS010") = "Y" AndAlso
            UserSecurity.ARS010.access_flag = "Y" AndAlso UserSecurity.ARS010.delete_flag = "Y"
        canDeleteARS011 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS011") = "Y" AndAlso
            UserSecurity.ARS011.access_flag = "Y" AndAlso UserSecurity.ARS011.delete_flag = "Y"
        canDeleteARS020 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS020") = "Y" AndAlso
            UserSecurity.ARS020.access_flag = "Y" AndAlso UserSecurity.ARS020.delete_flag = "Y"
        canDeleteARS021 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS021") = "Y" AndAlso
            UserSecurity.ARS021.access_flag = "Y" AndAlso UserSecurity.ARS021.delete_flag = "Y"
    End Sub

    ''' <summary>
    ''' Follows the same three-part rule as CanDeleteARS with inspect_flag in place of delete_flag.
    ''' For example, a user with access_flag "Y" but inspect_flag "N" on ARS011 gets False for that
    ''' screen even when the module enables it.
    ''' </summary>
    Public Sub CanInspectARS(Optional ByRef canInspectARS010 As Boolean = False, Optional ByRef canInspectARS011 As Boolean = False, Optional ByRef canInspectARS020 As Boolean = False, Optional ByRef canInspectARS021 As Boolean = False)

        canInspectARS010 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS010") = "Y" AndAlso
            UserSecurity.ARS010.access_flag = "Y" AndAlso UserSecurity.ARS010.inspect_flag = "Y"
        canInspectARS011 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS011") = "Y" AndAlso
            UserSecurity.ARS011.access_flag = "Y" AndAlso UserSecurity.ARS011.inspect_flag = "Y"
        canInspectARS020 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS020") = "Y" AndAlso
            UserSecurity.ARS020.access_flag = "Y" AndAlso UserSecurity.ARS020.inspect_flag = "Y"
        canInspectARS021 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS021") = "Y" AndAlso
            UserSecurity.ARS021.access_flag = "Y" AndAlso UserSecurity.ARS021.inspect_flag = "Y"
    End Sub

    ''' <summary>
    ''' Same rule as CanDeleteARS but using the add flag.
    ''' </summary>
    Public Sub CanAddARS(Optional ByRef canAddARS010 As Boolean = False, Optional ByRef canAddARS011 As Boolean = False, Optional ByRef canAddARS020 As Boolean = False, Optional ByRef canAddARS021 As Boolean = False)

        canAddARS010 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS010") = "Y" AndAlso
            UserSecurity.ARS010.access_flag = "Y" AndAlso UserSecurity.ARS010.add_flag = "Y"
        canAddARS011 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS011") = "Y" AndAlso
            UserSecurity.ARS011.access_flag = "Y" AndAlso UserSecurity.ARS011.add_flag = "Y"
        canAddARS020 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS020") = "Y" AndAlso
            UserSecurity.ARS020.access_flag = "Y" AndAlso UserSecurity.ARS020.add_flag = "Y"
        canAddARS021 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS021") = "Y" AndAlso
            UserSecurity.ARS021.access_flag = "Y" AndAlso UserSecurity.ARS021.add_flag = "Y"
    End Sub

    ''' <summary>
    ''' Same rule as CanDeleteARS but using the change flag.
    ''' </summary>
    Public Sub CanChangeARS(Optional ByRef canChangeARS010 As Boolean = False, Optional ByRef canChangeARS011 As Boolean = False, Optional ByRef canChangeARS020 As Boolean = False, Optional ByRef canChangeARS021 As Boolean = False)

        canChangeARS010 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS010") = "Y" AndAlso
            UserSecurity.ARS010.access_flag = "Y" AndAlso UserSecurity.ARS010.change_flag = "Y"
        canChangeARS011 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS011") = "Y" AndAlso
            UserSecurity.ARS011.access_flag = "Y" AndAlso UserSecurity.ARS011.change_flag = "Y"
        canChangeARS020 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS020") = "Y" AndAlso
            UserSecurity.ARS020.access_flag = "Y" AndAlso UserSecurity.ARS020.change_flag = "Y"
        canChangeARS021 =
            QSSXDSProxy.SecurityRetrieveEnabledFlag("QFINANCE", "GLAR", "ARS021") = "Y" AndAlso
            UserSecurity.ARS021.access_flag = "Y" AndAlso UserSecurity.ARS021.change_flag = "Y"
    End Sub

#End Region

#Region "GUI State"

    ''' <summary>
    ''' Records the state for the selected tab in Tabstates, shows it in the status bar and
    ''' applies it to the commands. Tabs with other names are left as they are.
    ''' </summary>
    Friend Sub SetState(ByVal intStatein As Integer)
        ' Tabstates is written before the tab's own routine runs, so SetUpSecurity can later
        ' replay the same state for the selected tab.
        Select Case SSTMain.SelectedTab.Name
            Case "ARS010"
                Tabstates.ARS010 = intStatein
                SetOption(intStatein)
                SetStateSetUpReceivables(intStatein)
            Case "ARS020"
                Tabstates.ARS020 = intStatein
                SetOption(intStatein)
                SetStatePostReceipts(intStatein)
        End Select
    End Sub

    ''' <summary>
    ''' Applies the user's rights again to the selected tab's commands, in the state it is in.
    ''' </summary>
    Private Sub SetUpSecurity()
        ' Replays the stored state through SetState, which for ARS010 fetches the module's
        ' security again, so rights changed since the last state change take effect without
        ' changing the state.
        Select Case SSTMain.SelectedTab.Name
            Case "ARS010"
                SetState(Tabstates.ARS010)
            Case "ARS020"
                SetState(Tabstates.ARS020)
        End Select
    End Sub

    Private Sub SetStateSetUpReceivables(intStatein As Integer)
        ' The module's security is requested and retrieved before the four Can routines run, and
        ' those routines read the enabled flags through the same proxy. The _can fields are only
        ' as current as the last call here, and cmdAdd relies on them.
        QSSXDSProxy.SecurityRequestForModule("QFINANCE", "GLAR")
        QSSXDSProxy.SecurityRetrieveForModule("QFINANCE", "GLAR", True)

        ' Rights for all four screens are stored, but only the ARS010 and ARS011 values decide the
        ' buttons below.
        CanAddARS(_canAddARS010, _canAddARS011, _canAddARS020, _canAddARS021)
        CanChangeARS(_canChangeARS010, _canChangeARS011, _canChangeARS020, _canChangeARS021)
        CanDeleteARS(_canDeleteARS010, _canDeleteARS011, _canDeleteARS020, _canDeleteARS021)
        CanInspectARS(_canInspectARS010, _canInspectARS011, _canInspectARS020, _canInspectARS021)

        ' Delete and any other state change no command, so each button keeps whatever the last
        ' state set.
        Select Case intStatein
            ' Inspect is turned off because the tab is already inspecting. Report and search are
            ' always on in this state.
            Case OptionType.Inspect
                tsbInspect.Enabled = False
                mnuInspect.Enabled = False

                tsbReport.Enabled = True
                mnuReport.Enabled = True
                tsbSearch.Enabled = True
                mnuSearch.Enabled = True
                ' Add, change and delete can come on only when the ARS010 access flag is "W" and
                ' global write access is on. Each then needs the matching right on ARS010 or
                ' ARS011; for example, a change right on ARS011 alone is enough to enable Change.
                If QSSXDSProxy.SecurityRetrieveAccessFlag("QFINANCE", "GLAR", "ARS010") = "W" And
                   TELTANORGlobal.GlobalWriteAccess Then

                    tsbChange.Enabled = _canChangeARS010 OrElse _canChangeARS011
                    mnuChange.Enabled = _canChangeARS010 OrElse _canChangeARS011

                    tsbAdd.Enabled = _canAddARS010 OrElse _canAddARS011
                    mnuAdd.Enabled = _canAddARS010 OrElse _canAddARS011

                    tsbDelete.Enabled = _canDeleteARS010 OrElse _canDeleteARS011
                    mnuDelete.Enabled = _canDeleteARS010 OrElse _canDeleteARS011
                Else
                    tsbChange.Enabled = False
                    mnuChange.Enabled = False
                    tsbAdd.Enabled = False
                    mnuAdd.Enabled = False
                    tsbDelete.Enabled = False
                    mnuDelete.Enabled = False
                End If

                ' In Inspect state the set-up grid is read-only, whatever the command rights.
                ARS010qgrdSetUp.Editable = False

            ' In Change state add, change and delete are always off whatever the user's rights,
            ' while inspect is on.
            Case OptionType.Change
                tsbInspect.Enabled = True
                mnuInspect.Enabled = True

                tsbReport.Enabled = True
                mnuReport.Enabled = True
                tsbSearch.Enabled = True
                mnuSearch.Enabled = True

                tsbChange.Enabled = False
                mnuChange.Enabled = False
                tsbAdd.Enabled = False
                mnuAdd.Enabled = False
                tsbDelete.Enabled = False
                mnuDelete.Enabled = False

                If QSSXDSProxy.SecurityRetrieveAccessFlag("QFINANCE", "GLAR", "ARS010") = "W" And
                   TELTANORGlobal.GlobalWriteAccess Then
                End If

            ' Add state leaves report and search as the previous state left them.
            Case OptionType.Add
                ' Adding turns every edit command off and makes Inspect available, so the user can
                ' leave the add.
                tsbAdd.Enabled = False
                mnuAdd.Enabled = False

                tsbChange.Enabled = False
                mnuChange.Enabled = False

                tsbDelete.Enabled = False
                mnuDelete.Enabled = False

                tsbInspect.Enabled = True
                mnuInspect.Enabled = True

            Case OptionType.Delete
                ' safe run-time values initialized controlled by XML
            Case Else

        End Select

    End Sub

    Private Sub SetStatePostReceipts(intStatein As Integer)
        ' The same layout is applied for every state: report, search and clear selection on, all
        ' other commands off, and the posting grid read-only.
        tsbInspect.Enabled = False
        mnuInspect.Enabled = False

        tsbReport.Enabled = True
        mnuReport.Enabled = True
        tsbSearch.Enabled = True
        mnuSearch.Enabled = True

        tsbChange.Enabled = False
        mnuChange.Enabled = False

        tsbAdd.Enabled = False
        mnuAdd.Enabled = False

        tsbDelete.Enabled = False
        mnuDelete.Enabled = False

        tsbClearSelection.Enabled = True

        ARS020qgrdPostRecs.Editable = False

    End Sub

#End Region

#Region "Menu and ToolBar Events"

    Private Sub HandleMenu(ByVal sender As Object, ByVal e As EventArgs, ByVal Tag As String)

    End Sub

#End Region

#Region "Load Grid"

    ''' <summary>
    ''' Fills the grid of the selected tab from its record array; any other tab name leaves both
    ''' grids untouched. Each record becomes one row of display strings, its last column holds the
    ''' record's array index, and the record itself goes into the row's Tag.
    ''' </summary>
    Friend Sub LoadARSetUpGrid()
        Dim intCounter As Integer

        Dim decTotalAmount As Decimal
        Dim intRec As Integer
        Dim intTotalRecords As Integer
        Dim obRow As DataGridViewRow


        Dim Columns() As String

        decTotalAmount = 0.0#

        intTotalRecords = 0

        Try

            Select Case SSTMain.SelectedTab.Name

                Case "ARS010"
                    ' With neither quick mode set, the grid is cleared and rebuilt. In quick mode
                    ' the existing rows are kept so that the loop can overwrite the matching ones.
                    If QuickChange = False And QuickSearch = False Then     ' just add to the grid, else modify record
                        _frmMain.ARS010qgrdSetUp.ClearGrid()
                    End If

                    ' ReDim gives C_GARS10_NO_COLUMNS + 1 elements, indices 0 through the
                    ' constant, and the same array is reused for every row.
                    ReDim Columns(C_GARS10_NO_COLUMNS)

                    ' The Account header shows the district's account title, trimmed, in a
                    ' fixed-width font aligned left.
                    ARS010qgrdSetUp.Columns("Account").HeaderText = objDistrict.AcctTitle.Trim
                    ARS010qgrdSetUp.Columns("Account").HeaderCell.Style.Font = New Font("Courier New", 9, FontStyle.Regular)
                    ARS010qgrdSetUp.Columns("Account").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                    'If no ARS010 Redim creates an empty array with lBound = 0 & uBound = -1, which is fine. It is the zeroth array element that is getting populated with (null)
                    ' An empty result jumps past the loop; the count and total then show no records.
                    ARS010qnbrEstablishedRecs.Text() = "0"
                    ARS010qmnyTotal.Text() = "0.00"
                    If arrDARExpected010(0).DiNo = Nothing Then GoTo LoadARSetUpGrid_Exit

                    For intCounter = 0 To arrDARExpected010.Length - 1

                        Columns(C_GARS10_TYPE) = arrDARExpected010(intCounter).Filler
                        Columns(C_GARS10_NUMBER) = arrDARExpected010(intCounter).No
                        ' A stamp equal to 12/31/1899 is shown as a single space, so the cell
                        ' reads as having no date.
                        If arrDARExpected010(intCounter).DateStamp = "12/31/1899" Then
                            Columns(C_GARS10_DATE) = " "
                        Else
                            Columns(C_GARS10_DATE) = arrDARExpected010(intCounter).DateStamp
                        End If
                        Columns(C_GARS10_REF) = arrDARExpected010(intCounter).Reference
                        Columns(C_GARS10_ACCT) = ARS010qactAccount.FormatAcct(arrDARExpected010(intCounter).Acctclass)
                        Columns(C_GARS10_DESC) = arrDARExpected010(intCounter).Desc
                        ' For example, 1234.5 shows as "1,234.50" and 0 as "0.00", while the
                        ' unformatted amount is what goes into the running total.
                        Columns(C_GARS10_AMOUNT) = Format(arrDARExpected010(intCounter).Amount, "##,###,##0.00")
                        decTotalAmount += arrDARExpected010(intCounter).Amount
                        intTotalRecords += 1
                        ' Only records whose trimmed type is "XR" get Yes or No, and Kind "1"
                        ' means Yes. A record of type "XR " with Kind "1" shows Yes, and any other
                        ' type shows N/A.
                        If arrDARExpected010(intCounter).Filler.Trim = "XR" Then
                            If arrDARExpected010(intCounter).Kind = "1" Then
                                Columns(C_GARS10_REV) = "Yes"
                            Else
                                Columns(C_GARS10_REV) = "No"
                            End If
                        Else
                            Columns(C_GARS10_REV) = "N/A"
                        End If
                        ' GlOb is converted to Integer before formatting, so a value that
                        ' cannot convert raises, and the Catch ends the load at that row with
                        ' the error on the status bar.
                        Columns(C_GARS10_RCV_OBJECT) = String.Format(_frmMain.strObjFormat, CType(arrDARExpected010(intCounter).GlOb, Integer))
                        Columns(C_GARS10_VENDOR) = arrDARExpected010(intCounter).Vendor
                        Columns(C_GARS10_PO_NUM) = arrDARExpected010(intCounter).Po
                        Columns(C_GARS10_AUDIT_DATE) = arrDARExpected010(intCounter).AuditDate
                        Columns(C_GARS10_AUDIT_ID) = arrDARExpected010(intCounter).AuditId
                        ' Storing the array index in the row lets a row be traced back to its
                        ' element in arrDARExpected010.
                        Columns(C_GARS10_ARR_INDEX) = intCounter

                        ' In quick change or search mode the grid was not cleared, so the row
                        ' of this record's type and number is overwritten in place and no row
                        ' is added. If no row matches, the record is appended below as usual.
                        If QuickChange OrElse QuickSearch Then
                            ' The row is looked up by the record's type with "01" appended, plus
                            ' its number; a negative result means no row matched.
                            intRec = GetGridRow(arrDARExpected010(intCounter).Filler & "01", arrDARExpected010(intCounter).No)
                            If intRec >= 0 Then
                                obRow = ARS010qgrdSetUp.Rows(intRec)
                                obRow.SetValues(Columns)
                                obRow.Tag = arrDARExpected010(intCounter)
                                ' The column's input limit is the field length at ObjectLoc - 1,
                                ' so ObjectLoc is read as a one-based position: with ObjectLoc = 3
                                ' the limit is AcFieldLen(2).
                                CType(ARS010qgrdSetUp.Columns.Item(5), DataGridViewTextBoxColumn).MaxInputLength = objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1)
                                Continue For
                            End If

                        End If

                        _frmMain.ARS010qgrdSetUp.AddRow(Columns)

                        ' After AddRow the new row is found again by the same key so the record
                        ' can be put in its Tag. If the lookup finds nothing, the row is left
                        ' without a Tag.
                        intRec = GetGridRow(arrDARExpected010(intCounter).Filler & "01", arrDARExpected010(intCounter).No)
                        If intRec >= 0 Then ARS010qgrdSetUp.Rows(intRec).Tag = arrDARExpected010(intCounter)

                        CType(ARS010qgrdSetUp.Columns.Item(5), DataGridViewTextBoxColumn).MaxInputLength = objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1)
                    Next

                    ' The header width grows five pixels per digit of the row count, for example
                    ' 250 rows gives 40 + 3 * 5 = 55. In quick mode RowCount includes rows kept
                    ' from before.
                    ARS010qgrdSetUp.RowHeadersWidth = 40 + (Len(ARS010qgrdSetUp.RowCount.ToString) * 5)

                    ARS010qgrdSetUp.SortByColumn(C_GARS10_TYPE, SortOrder.None)

                    ' The count and total cover only the records in this array. In quick mode,
                    ' rows already in the grid from earlier loads are not counted.
                    ARS010qnbrEstablishedRecs.Text() = CStr(intTotalRecords)
                    ARS010qmnyTotal.Text() = String.Format("{0:###,###,##0.00}", decTotalAmount)

                Case "ARS020"
                    If QuickChange = False And QuickSearch = False Then     ' just add to the grid, else modify record
                        _frmMain.ARS020qgrdPostRecs.ClearGrid()
                    End If

                    ReDim Columns(C_GARS20_NO_COLUMNS)

                    ARS020qgrdPostRecs.Columns("ARS020Account").HeaderText = objDistrict.AcctTitle.Trim
                    ARS020qgrdPostRecs.Columns("ARS020Account").HeaderCell.Style.Font = New Font("Courier New", 9, FontStyle.Regular)
                    ARS020qgrdPostRecs.Columns("ARS020Account").HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleLeft

                    ' When the first record has no DiNo, the whole block is skipped and the
                    ' count and total show no records.
                    ARS020qnbrEstablishedRecs.Text() = "0"
                    ARS020qmnyTotal.Text() = "0.00"
                    If arrDARExpected020(0).DiNo <> Nothing Then

                        For intCounter = 0 To arrDARExpected020.Length - 1

                            Columns(C_GARS20_TYPE) = arrDARExpected020(intCounter).Filler
                            Columns(C_GARS20_NUMBER) = arrDARExpected020(intCounter).No
                            ' Unlike the ARS010 grid, this grid has a fiscal-year column filled
                            ' from YrNo.
                            Columns(C_GARS20_FY) = arrDARExpected020(intCounter).YrNo
                            If arrDARExpected020(intCounter).DateStamp = "12/31/1899" Then
                                Columns(C_GARS20_DATE) = " "
                            Else
                                Columns(C_GARS20_DATE) = arrDARExpected020(intCounter).DateStamp
                            End If
                            Columns(C_GARS20_REF) = arrDARExpected020(intCounter).Reference
                            Columns(C_GARS20_ACCT) = ARS020qactAccount.FormatAcct(arrDARExpected020(intCounter).Acctclass)
                            Columns(C_GARS20_DESC) = arrDARExpected020(intCounter).Desc
                            Columns(C_GARS20_AMOUNT) = Format(arrDARExpected020(intCounter).Amount, "##,###,##0.00")
                            decTotalAmount += arrDARExpected020(intCounter).Amount
                            intTotalRecords += 1
                            If arrDARExpected020(intCounter).Filler.Trim = "XR" Then
                                If arrDARExpected020(intCounter).Kind = "1" Then
                                    Columns(C_GARS20_REV) = "Yes"
                                Else
                                    Columns(C_GARS20_REV) = "No"
                                End If
                            Else
                                Columns(C_GARS20_REV) = "N/A"
                            End If
                            Columns(C_GARS20_RCV_OBJECT) = String.Format(_frmMain.strObjFormat, CType(arrDARExpected020(intCounter).GlOb, Integer))
                            Columns(C_GARS20_VENDOR) = arrDARExpected020(intCounter).Vendor
                            Columns(C_GARS20_PO_NUM) = arrDARExpected020(intCounter).Po
                            Columns(C_GARS20_AUDIT_DATE) = arrDARExpected020(intCounter).AuditDate
                            Columns(C_GARS20_AUDIT_ID) = arrDARExpected020(intCounter).AuditId
                            Columns(C_GARS20_ARR_INDEX) = intCounter

                            If QuickChange OrElse QuickSearch Then
                                ' This is the same lookup as ARS010, but with "02" appended to the
                                ' record type instead of "01".
                                intRec = GetGridRow(arrDARExpected020(intCounter).Filler & "02", arrDARExpected020(intCounter).No)
                                If intRec >= 0 Then
                                    obRow = ARS020qgrdPostRecs.Rows(intRec)
                                    obRow.SetValues(Columns)
                                    obRow.Tag = arrDARExpected020(intCounter)
                                    CType(ARS020qgrdPostRecs.Columns.Item(5), DataGridViewTextBoxColumn).MaxInputLength = objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1)
                                    Continue For
                                End If

                            End If

                            _frmMain.ARS020qgrdPostRecs.AddRow(Columns)

                            intRec = GetGridRow(arrDARExpected020(intCounter).Filler & "02", arrDARExpected020(intCounter).No)
                            If intRec >= 0 Then ARS020qgrdPostRecs.Rows(intRec).Tag = arrDARExpected020(intCounter)

                            CType(ARS020qgrdPostRecs.Columns.Item(5), DataGridViewTextBoxColumn).MaxInputLength = objDistrict.AcFieldLen(objDistrict.ObjectLoc - 1)

                        Next

                        ' Here the width comes from the array length minus one digit, so 250
                        ' records gives 40 + (3 - 1) * 5 = 50, not the 55 the ARS010 formula would
                        ' give.
                        ARS020qgrdPostRecs.RowHeadersWidth = 40 + (Len(Trim(CStr(arrDARExpected020.Length))) - 1) * 5

                        ARS020qgrdPostRecs.SortByColumn(C_GARS20_TYPE, SortOrder.None)

                        ARS020qnbrEstablishedRecs.Text() = CStr(intTotalRecords)
                        ARS020qmnyTotal.Text() = String.Format("{0:###,###,##0.00}", decTotalAmount)

                    End If

            End Select

' Reached by the GoTo when arrDARExpected010 has no first record, skipping the loop and the
' updates after it.
LoadARSetUpGrid_Exit:

        Catch ex As Exception
            ' Any error ends the load. Rows already added stay in the grid, and the count and
            ' total keep the zeros set before the loop.
            DisplayStatus("Error loading the grid: " & ex.Message)
        End Try

    End Sub

#End Region

#Region "Central Commands"

    Private Sub cmdCentral(ByVal strCommand As String)
        ' A Static local in an instance method keeps its value between calls for this form, so a
        ' command started while another is still running, for example from an event raised during
        ' it, returns at once.
        Static blnIsCommandRunning As Boolean

        ' The flag is cleared once the called routine returns or throws.
        If blnIsCommandRunning = True Then Exit Sub
        blnIsCommandRunning = True

        Try
            ' A command string not listed here does nothing, and the running flag is still cleared
            ' by the Finally.
            Select Case strCommand
                Case "Add" : cmdAdd()
                Case "Change" : cmdChange()
                Case "Inspect" : cmdInspect()
                Case "Delete" : cmdDelete()
                Case "ClearFields" : cmdClearFields()
                Case "GridOutput" : cmdGridOutput()
                Case "Report" : cmdReport()
                Case "Search" : cmdSearch()
                Case "PrintScreen" : cmdPrintScreen()
            End Select
        Finally
            blnIsCommandRunning = False
        End Try

    End Sub

#End Region

#Region "Central Command Routines"

    'Add
    Private Sub cmdAdd()
        Select Case SSTMain.SelectedTab.Name
            Case "ARS010"
                ' Add works only on the ARS010 tab and only if the user had add rights on ARS010
                ' or ARS011 when SetStateSetUpReceivables last ran; on ARS020 it does nothing.
                If _canAddARS010 OrElse _canAddARS011 Then AddExpectedReceivables()
            Case "ARS020"
        End Select
    End Sub

    'Grid Output
    Private Sub cmdGridOutput()

        ' Output goes through the selected tab's own grid; any other tab name does nothing.
        Select Case SSTMain.SelectedTab.Name
            Case "ARS010"
                ARS010qgrdSetUp.OutputGrid()
            Case "ARS020"
                ARS020qgrdPostRecs.OutputGrid()
        End Select
    End Sub


#End Region

End Class
