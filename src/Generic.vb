' Shared helpers for the program's forms: loading master files, setting up an account-class editor
' from a district record, asking the server for values and validating object codes, and keeping
' form position and grid column widths between sessions. Every server call follows one order:
' clear booServerResponse, send a command through _MySocketProxy, wait in ServerResponse, then
' read booValidRecord and strRetMsg. Layout travels as comma-separated text:
' SaveColumnWidthsLocSize and SaveFormLocSize build it from a live form, ApplySetting* read it
' from the GENERAL settings, and SetupColumnsLocSize with SetupFormLocSize apply it back.
Imports TELTANORSystem.TELTANORNetBase
Imports TELTANORSystem.Databases.GLDSYS

Module Generic
    Public __GLMT04 As GLMT04

    ''' <summary>
    ''' Queues four GLDSYS master files, then fetches all the queued ones in one request; the ADDMF
    ''' calls must come before GetRequestedMF.
    ''' </summary>
    Friend Sub LoadMasterFiles()
        QSSXDSProxy.ADDMF("GLDSYS.DISTRICT", " ")
        QSSXDSProxy.ADDMF("GLDSYS.CSSF_OPTION", " ")
        QSSXDSProxy.ADDMF("GLDSYS.M_FIELD_MASTER", " ")
        QSSXDSProxy.ADDMF("GLDSYS.PROGRAM_OPTION", " ")
        QSSXDSProxy.GetRequestedMF()
    End Sub

    Friend Sub SetUpAccountClass(ByRef actin As TELTANORSystem.GUI.Controls.TELTANORAccountClassEditingControl, ByVal Districtin As TELTANORSystem.Databases.GLDSYS.DISTRICT)
        ' Any failing assignment is skipped and the next line still runs, so a bad field entry
        ' leaves that setting unchanged rather than aborting the setup.
        On Error Resume Next
        actin.FldCount = Districtin.AcNoFields
        ' Copies each account-number field's length, delimiter and type from the district; a type
        ' of "N" marks the field as numeric.
        For i As Integer = 0 To Districtin.AcNoFields - 1
            actin.FldLen(i) = Districtin.AcFieldLen(i)
            actin.FldDelimiter(i) = CChar(Districtin.AcFieldDelim(i))
            actin.FldNumeric(i) = (Districtin.AcFieldType(i) = "N")
        Next
        actin.AcctTitle = Districtin.AcctTitle
        actin.AllowLookUp = True
        ' The lookup list name carries a two-digit district number and a two-digit year, e.g.
        ' district 5 in year 24 gives "AccountEntryList0524".
        actin.DataName = "AccountEntryList" & String.Format("{0:00}", CInt(objDistrict.No)) & String.Format("{0:00}", CInt(TELTANORClass.UserYear))
        ' Setup runs last so it sees every field setting made above.
        actin.Setup()
    End Sub

    ' How long ServerResponse waits for a reply before the caller's timed-out branch runs.
    Friend ServerTimeoutSeconds As Integer = 60

    ''' <summary>
    ''' The flag is passed ByRef and rechecked each pass, so it must become True while DoEvents
    ''' pumps messages; the 1 ms sleep keeps the wait from spinning at full CPU.
    ''' </summary>
    Friend Function ServerResponse(ByRef BooToCheckFor As Boolean) As Boolean
        ' Waits until the flag passed in becomes True, keeping the window processing messages
        ' meanwhile. Returns False when no reply has come within ServerTimeoutSeconds.
        Dim waited As Stopwatch = Stopwatch.StartNew()
        While BooToCheckFor = False
            If waited.Elapsed.TotalSeconds > ServerTimeoutSeconds Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(1)
        End While
        Return True
    End Function
    ''' <summary>
    ''' Looks up the option by district followed by option type as one key; "-1" means no such
    ''' option is loaded.
    ''' </summary>
    Friend Function GetProgramOption(ByVal strDist As String, ByVal strPoType As String) As String
        If dctProgramOption.ContainsKey(strDist & strPoType) = True Then
            Return CType(dctProgramOption.Item(strDist & strPoType), PROGRAM_OPTION).Data
        Else
            Return "-1"
        End If
    End Function
    Friend Function GetCoValue(ByVal dist As String, ByVal Year As String, ByVal CoKey As String) As String
        Dim strKey As String
        ' The flag is cleared before sending, otherwise a True left over from an earlier reply
        ' would end the wait at once.
        booServerResponse = False
        ' The key is district, year, trimmed company key, a run of spaces and "L", concatenated
        ' without separators.
        strKey = dist & Year & Trim(CoKey) & "           " & "L"
        _MySocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_MySocketProxy.TaskInfo, "36", "02", "00", "N", strKey))
        ' A timeout and a record the server marks invalid both give "-1", so callers cannot tell
        ' them apart.
        If ServerResponse(booServerResponse) Then
            If booValidRecord = True Then
                Return strRetMsg
            Else
                Return "-1"
            End If
        Else
            Return "-1"
        End If
    End Function
    ''' <summary>
    ''' Returns True only when both server steps succeed; every other path leaves an explanation in
    ''' msgOUT and returns False.
    ''' </summary>
    Friend Function CheckObject(ByVal strObjt As String, ByVal pobjDistrict As DISTRICT, ByRef msgOUT As String) As Boolean
        Dim strKey As String
        strKey = ""
        msgOUT = ""
        If Trim(strObjt) = "" Then
            msgOUT = "Unable to validate Object: '" & strObjt & "'"
        Else
            ' see if this district has a county checking level that should be used for object code validation
            If pobjDistrict.AcCountyControl(pobjDistrict.ObjectLoc - 1) = 0 Then
                strKey = String.Format("{0:00}", TELTANORClass.UserCSSFDiNo)
                If Not IsNumeric(strKey) Then
                    msgOUT = "Unable to validate Object: '" & strObjt & "'" & vbCrLf & "UserCSSFDiNo required"
                    Return False
                End If
            Else
                strKey = String.Format("{0:00}", TELTANORClass.UserDiNo)
                If Not IsNumeric(strKey) Then
                    msgOUT = "Unable to validate Object: '" & strObjt & "'" & vbCrLf & "UserDiNo required"
                    Return False
                End If
            End If
            ' Key layout: two-digit district, two-digit object location, the year twice, then the
            ' object code, e.g. district 3, location 4, year 24, object "1100" gives
            ' "030424241100".
            strKey = strKey & String.Format("{0:00}", pobjDistrict.ObjectLoc) & String.Format("{0:00}", TELTANORClass.UserYear) & String.Format("{0:00}", TELTANORClass.UserYear) & strObjt
            ' Eight characters are the four two-digit prefixes, so a key this short has no object
            ' code after them.
            If strKey.Length <= 8 Then
                msgOUT = "Unable to validate Object: '" & strKey & "'" & vbCrLf & "missing data"
            Else
                ' Each of the eight prefix characters must be a digit; a district or year that
                ' formatted to something else stops here.
                For i As Integer = 1 To 8
                    If Not IsNumeric(Mid(strKey, i, 1)) Then
                        msgOUT = "Unable to validate Object: '" & strKey & "'" & vbCrLf & "missing data"
                        Return False
                    End If
                Next
                booServerResponse = False
                ' The first command turns the built key into the key the second command needs,
                ' which comes back in strRetMsg.
                _MySocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_MySocketProxy.TaskInfo, "25", "01", "00", "N", strKey))
                If ServerResponse(booServerResponse) Then
                    If Trim(strRetMsg) = "" Then
                        msgOUT = "Unable to validate Object: " & vbCrLf & "missing data in Server Response"
                    Else
                        booServerResponse = False
                        ' strRetMsg from the first reply is passed as the key here, before the
                        ' second reply replaces it.
                        _MySocketProxy.SendCommand(New TELTANORSystem.ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(_MySocketProxy.TaskInfo, "23", "05", "00", "N", strRetMsg))
                        If ServerResponse(booServerResponse) Then
                            If booValidRecord = True Then
                                Return True
                            Else
                                ' For an invalid object msgOUT holds only the object code, not a
                                ' sentence, so callers must word their own message.
                                msgOUT = strObjt
                            End If
                        Else
                            ' Timeouts also show a message box, unlike the validation failures
                            ' above, which only fill msgOUT.
                            msgOUT = "Server timed out attempting to validate Cash Object"
                            MsgBox(msgOUT, MsgBoxStyle.Critical, "Check Object")
                        End If
                    End If
                Else
                    msgOUT = "Server Timed Out - Unable to format key..."
                    MsgBox(msgOUT, MsgBoxStyle.Critical, "Check Object")
                End If
            End If
        End If
        Return False
    End Function
    ''' <summary>
    ''' Reads a comma-separated width list, e.g. "80,,120" gives {80,0,120}; entries that are not
    ''' numbers stay 0 so the column keeps its width later.
    ''' </summary>
    Friend Sub ApplySettingFormColumnWidths(ByRef ColWidths() As Integer, ByVal ColumnSettingName As String)
        Try

            Dim strColWid As String = QSSXDSProxy.SettingValue("GENERAL", ColumnSettingName, "")
            ' An empty setting splits into one empty entry, giving a one-element array of 0, which
            ' SetupColumnsLocSize then ignores.
            Dim arrColWid() As String = Split(strColWid, ",")
            ReDim ColWidths(arrColWid.Length - 1)
            For i As Integer = 0 To arrColWid.Length - 1
                If IsNumeric(arrColWid(i)) Then ColWidths(i) = CInt(arrColWid(i))
            Next
        Catch ex As Exception
            'we don't care
        End Try
    End Sub
    ''' <summary>
    ''' A missing setting yields "", which SetupFormLocSize treats as nothing to apply.
    ''' </summary>
    Friend Sub ApplySettingFormLocSize(ByRef LocSize As String, ByVal LocSizeSettingName As String)
        Try

            LocSize = QSSXDSProxy.SettingValue("GENERAL", LocSizeSettingName, "")
        Catch ex As Exception
            'we don't care
        End Try
    End Sub

    Friend Sub SetupColumnsLocSize(ByRef frm As Form, _
                                   ByRef qg As TELTANORSystem.GUI.Controls.TELTANORGridNET, _
                                   ByVal ColWidths() As Integer, _
                                   ByVal LocSize As String, _
                                   Optional ByRef qg2 As TELTANORSystem.GUI.Controls.TELTANORGridNET = Nothing, _
                                   Optional ByVal ColWidths2() As Integer = Nothing)
        Try
            Dim icol As Integer

            ' Arrays with one entry or fewer are skipped, so the one-element result of an empty
            ' setting changes nothing; widths of 0 or less are also skipped.
            If ColWidths IsNot Nothing AndAlso ColWidths.Length > 1 Then
                For icol = 0 To ColWidths.Length - 1
                    With qg
                        ' Saved widths beyond the grid's current column count are ignored.
                        If .Columns IsNot Nothing AndAlso .Columns.Count > icol Then
                            If ColWidths(icol) > 0 Then .Columns(icol).Width = ColWidths(icol)
                        End If
                    End With
                Next
            End If
            If qg2 IsNot Nothing Then
                If ColWidths2 IsNot Nothing AndAlso ColWidths2.Length > 1 Then
                    For icol = 0 To ColWidths2.Length - 1
                        With qg2
                            If .Columns IsNot Nothing AndAlso .Columns.Count > icol Then
                                If ColWidths2(icol) > 0 Then .Columns(icol).Width = ColWidths2(icol)
                            End If
                        End With
                    Next
                End If
            End If
            If LocSize IsNot Nothing Then
                ' Applies both position and size.
                SetupFormLocSize(frm, LocSize, False)
            End If
        Catch ex As Exception
            'we don't care
        End Try
    End Sub
    Friend Sub SetupFormLocSize(ByRef frm As Form, ByVal LocSize As String, ByVal LocOnly As Boolean)
        ' Without a saved value the form keeps its designer position and size.
        If LocSize Is Nothing OrElse LocSize = "" Then
            Exit Sub
        End If
        Try
            Dim larrLocSize() As String = Split(LocSize, ",")
            ' The value must be exactly "left,top,width,height", as written by SaveFormLocSize;
            ' any other count is ignored.
            If larrLocSize.Length <> 4 Then
                Exit Sub
            End If
            Dim li_Left As Integer
            Dim li_Top As Integer
            Dim li_Width As Integer
            Dim li_Height As Integer
            ' A part that fails to parse becomes 0 and is then clamped like any other value.
            Integer.TryParse(larrLocSize(0), li_Left)
            Integer.TryParse(larrLocSize(1), li_Top)
            Integer.TryParse(larrLocSize(2), li_Width)
            Integer.TryParse(larrLocSize(3), li_Height)

            ' make sure we aren't trying to set the location off the screen
            Dim rectScreen As New Rectangle(My.Computer.Screen.WorkingArea.Left, My.Computer.Screen.WorkingArea.Top, My.Computer.Screen.WorkingArea.Size.Width, My.Computer.Screen.WorkingArea.Size.Height)
            ' Only the second screen is checked. A saved place that lies on it clamps to that
            ' screen instead of the primary.
            If Screen.AllScreens.Length > 1 Then
                If Screen.AllScreens(1).WorkingArea.Contains(li_Left, li_Top) Then
                    rectScreen = New Rectangle(Screen.AllScreens(1).WorkingArea.Left, Screen.AllScreens(1).WorkingArea.Top, Screen.AllScreens(1).WorkingArea.Size.Width, Screen.AllScreens(1).WorkingArea.Size.Height)
                End If
            End If
            If li_Left < rectScreen.Left Then
                li_Left = rectScreen.Left
            End If
            ' Width is clamped before the right-edge shift so the shift cannot push the left edge
            ' off the screen, e.g. on a 1920-wide area "1800,100,400,300" moves left to 1520.
            If li_Width > rectScreen.Width Then
                li_Width = rectScreen.Width
            End If
            If (li_Left + li_Width) > (rectScreen.Left + rectScreen.Width) Then
                li_Left = rectScreen.Left + rectScreen.Width - li_Width
            End If

            If li_Top < rectScreen.Top Then
                li_Top = rectScreen.Top
            End If
            If li_Height > rectScreen.Height Then
                li_Height = rectScreen.Height
            End If
            ' Same order as the horizontal case; the shift uses the clamped height even when
            ' LocOnly leaves the size alone.
            If (li_Top + li_Height) > (rectScreen.Top + rectScreen.Height) Then
                li_Top = rectScreen.Top + rectScreen.Height - li_Height
            End If

            frm.Location = New System.Drawing.Point(li_Left, li_Top)
            ' With LocOnly the size is parsed and clamped but only the position is applied.
            If Not LocOnly Then
                frm.Size = New System.Drawing.Size(li_Width, li_Height)
            End If
        Catch ex As Exception
            'we don't care
        End Try
    End Sub
    ''' <summary>
    ''' Each part sits in its own Try, so a failure reading the form or one grid still lets the
    ''' other parts be saved.
    ''' </summary>
    Friend Sub SaveColumnWidthsLocSize(ByRef frm As Form, _
                                       ByRef qg As TELTANORSystem.GUI.Controls.TELTANORGridNET, _
                                       ByRef ColWidths() As Integer, _
                                       ByRef LocSize As String, _
                                       Optional ByRef qg2 As TELTANORSystem.GUI.Controls.TELTANORGridNET = Nothing, _
                                       Optional ByRef ColWidths2() As Integer = Nothing)
        Try
            If frm IsNot Nothing Then
                ' Produces the "left,top,width,height" text that SetupFormLocSize reads back.
                LocSize = frm.Left.ToString & "," & frm.Top.ToString & "," & frm.Width.ToString & "," & frm.Height.ToString
            End If
        Catch ex As Exception
            'we don't care
        End Try
        Try
            If qg IsNot Nothing Then
                Dim ColWidthsOrg() As Integer = qg.GetColumnWidths
                ' The widths are copied into a new array sized to the grid's column count,
                ' replacing whatever the caller passed in.
                ReDim ColWidths(ColWidthsOrg.Length - 1)
                ColWidthsOrg.CopyTo(ColWidths, 0)
            End If
        Catch ex As Exception
        End Try
        Try
            If qg2 IsNot Nothing Then
                Dim ColWidthsOrg() As Integer = qg2.GetColumnWidths
                ReDim ColWidths2(ColWidthsOrg.Length - 1)
                ColWidthsOrg.CopyTo(ColWidths2, 0)
            End If
        Catch ex As Exception
        End Try
    End Sub
    ''' <summary>
    ''' Saves only the form's position and size, in the same four-part form as
    ''' SaveColumnWidthsLocSize.
    ''' </summary>
    Friend Sub SaveFormLocSize(ByRef frm As Form, _
                               ByRef LocSize As String)
        Try
            If frm IsNot Nothing Then
                LocSize = frm.Left.ToString & "," & frm.Top.ToString & "," & frm.Width.ToString & "," & frm.Height.ToString
            End If
        Catch ex As Exception
            'we don't care
        End Try
    End Sub

End Module
