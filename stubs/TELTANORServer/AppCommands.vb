' Stand-in for the maker's application server: the commands of task GLD/GLD/GENERAL, worked on the data
' of DataStore. Every reply echoes the request's task, command, option and parameter (as Parm2_1), and
' each request gets exactly the replies that release the program's wait.
'
' request:  APP, Task_App, Task_Module, Task_Task, Cmd, Option, Parm, Flag, NumberOfRecords, RecordSize, Data
' reply:    APP, Task_App, Task_Module, Task_Task, Cmd, Option, Status, Parm2_1, Num_Recs, Rec_Size, Info
Imports System.Globalization
Imports TELTANORSystem.Databases.GLDSYS

Module AppCommands

    Private Const MPE As String = DataStore.MPE

    Friend Sub Handle(ByVal conn As ClientConnection, ByVal req() As String)
        If req.Length < 11 Then ReDim Preserve req(10)
        For i As Integer = 0 To 10
            req(i) = If(req(i), "")
        Next
        Console.WriteLine(conn.UserName & ": " & req(4) & "/" & req(5) & "/" & req(6) & " " & Left(req(10), 60))
        Try
            Dispatch(conn, req)
        Catch ex As Exception
            ' A request the server cannot read (e.g. a malformed record) is refused, not dropped.
            Console.WriteLine("  error: " & ex.Message)
            Reply(conn, req, "04", "Server error: " & ex.Message)
        End Try
    End Sub

    Private Sub Dispatch(ByVal conn As ClientConnection, ByVal req() As String)
        Select Case req(4)
            Case "11" : Odometer(conn, req)
            Case "13" : ControlObjects(conn, req)
            Case "18" : CheckAccount(conn, req)
            Case "23" : ObjectDefinition(conn, req)
            Case "25" : FormatKey(conn, req)
            Case "29" : BalancePost(conn, req)
            Case "36" : Utilities(conn, req)
            Case "53" : Expected(conn, req)
            Case "54" : AccountMapping(conn, req)
            Case "55" : XrReceipts(conn, req)
            Case "56" : ArReceipts(conn, req)
            Case Else
                Console.WriteLine("  unknown command " & req(4))
        End Select
    End Sub

    Private Sub Reply(ByVal conn As ClientConnection, ByVal req() As String, ByVal status As String, ByVal info As String, Optional ByVal numRecs As String = "", Optional ByVal recSize As String = "")
        conn.Send("APP", req(1), req(2), req(3), req(4), req(5), status, req(6), numRecs, recSize, If(info, ""))
    End Sub

    ''' <summary>Sends records as one status-02 message of fixed-width records packed back to back.</summary>
    Private Sub ReplyRecords(ByVal conn As ClientConnection, ByVal req() As String, ByVal records As List(Of String))
        If records.Count = 0 Then Exit Sub
        Dim size As Integer = records.Max(Function(r) r.Length)
        Reply(conn, req, "02", String.Concat(records.Select(Function(r) r.PadRight(size))), records.Count.ToString, size.ToString)
    End Sub

    Private Function YearAfter(ByVal yrNo As String, ByVal years As Integer) As String
        Return ((CInt(Val(yrNo)) + years + 100) Mod 100).ToString("00")
    End Function

    Private Function Stamp() As Integer
        Return CInt(Now.ToString("HHmmssff", CultureInfo.InvariantCulture))
    End Function

    ' ---- 11: odometers. Data = district(2) & year(2) & "AR" or "AS" ----
    Private Sub Odometer(ByVal conn As ClientConnection, ByVal req() As String)
        Dim key As String = req(10).Trim
        Dim row As String() = Data.Odometers.Rows.FirstOrDefault(Function(r) r(0) & r(1) & r(2) = key)
        If row Is Nothing Then
            Reply(conn, req, "03", "Odometer " & key & " not found")
            Exit Sub
        End If
        Select Case req(5)
            Case "05"
                Reply(conn, req, "01", "")
            Case "04"
                ' Hands out the next number and advances the counter.
                Dim odo As ODOMETER
                odo.Key = key
                odo.NextNo = CInt(row(3))
                row(3) = (odo.NextNo + 1).ToString
                Data.Odometers.Save()
                Dim rec As String = odo.AsString(MPE)
                Reply(conn, req, "01", rec, "1", rec.Length.ToString)
            Case Else
                Reply(conn, req, "02", "Unknown odometer option " & req(5))
        End Select
    End Sub

    ' ---- 13/01: control objects of a district and year. Data = district(2) & year(2) ----
    Private Sub ControlObjects(ByVal conn As ClientConnection, ByVal req() As String)
        Dim diNo As String = Left(req(10), 2), yrNo As String = Mid(req(10), 3, 2)
        Dim records As New List(Of String)
        For Each c As M_CONTROL_OBJS In Data.ControlObjs
            If c.GlobjDiNo = diNo AndAlso c.GlobjYrNo = yrNo Then records.Add(c.AsString(MPE))
        Next
        Reply(conn, req, "01", "")
        ReplyRecords(conn, req, records)
        If records.Count > 0 Then
            Reply(conn, req, "03", "")
        Else
            Reply(conn, req, "04", "No control objects on file for " & diNo & "/" & yrNo)
        End If
    End Sub

    ' ---- 18: account check (02, Parm 01 account / 02 pseudo code) and account by pseudo code (03) ----
    ' Data = district(2) & year(2) & account or pseudo code. Reply info: field error (9), account
    ' status (11), account (46): 0 valid, -1 not on file, -2 not open, -3 pseudo code not defined,
    ' -4 no such segment value (field error = 1-based segment), -6 no account data for the district/year.
    Private Sub CheckAccount(ByVal conn As ClientConnection, ByVal req() As String)
        Dim diNo As String = Left(req(10), 2), yrNo As String = Mid(req(10), 3, 2)
        Dim code As String = Mid(req(10), 5)
        Dim d As DISTRICT
        If Not Data.TryFindDistrict(diNo, yrNo, d) Then
            AccountReply(conn, req, 0, -6, "")
            Exit Sub
        End If
        Dim byPseudo As Boolean = req(5) = "03" OrElse req(6) = "02"
        Dim acct As String()
        If byPseudo Then
            acct = Data.FindAccountByPseudo(diNo, yrNo, code.Trim)
            If acct Is Nothing Then
                AccountReply(conn, req, 0, -3, "")
                Exit Sub
            End If
        Else
            acct = Data.FindAccount(diNo, yrNo, code)
            If acct Is Nothing Then
                Dim segment As Integer = BadSegment(d, diNo, yrNo, code)
                AccountReply(conn, req, segment, If(segment > 0, -4, -1), "")
                Exit Sub
            End If
        End If
        If acct(4) <> "O" Then
            AccountReply(conn, req, 0, -2, "")
        ElseIf req(5) = "03" Then
            ' The program strips a 4-character prefix (district and year) from the account.
            AccountReply(conn, req, 0, 0, diNo & yrNo & acct(2))
        Else
            AccountReply(conn, req, 0, 0, Data.FormatAccount(diNo, yrNo, acct(2)))
        End If
    End Sub

    ''' <summary>The 1-based number of the first segment whose value no account (or, for the object,
    ''' no object definition) of the district and year has; 0 when every segment exists.</summary>
    Private Function BadSegment(ByVal d As DISTRICT, ByVal diNo As String, ByVal yrNo As String, ByVal code As String) As Integer
        For i As Integer = 0 To d.AcNoFields - 1
            Dim value As String = Mid(code.PadRight(d.AcctclassLen), d.AcFieldStart(i), d.AcFieldLen(i))
            Dim found As Boolean
            If i = d.ObjectLoc - 1 Then
                Dim f As CA_FIELD_DEF
                found = Data.TryFindFieldDef(ObjectDistrict(d, diNo), d.ObjectLoc.ToString("00"), yrNo, value, f)
            Else
                Dim start As Integer = d.AcFieldStart(i), len As Integer = d.AcFieldLen(i)
                found = Data.Accounts.Rows.Any(Function(r) r(0) = diNo AndAlso r(1) = yrNo AndAlso Mid(r(2).PadRight(d.AcctclassLen), start, len) = value)
            End If
            If Not found Then Return i + 1
        Next
        Return 0
    End Function

    ''' <summary>The district objects are defined under: the CSSF district when the object segment is
    ''' county-controlled (0), else the district itself.</summary>
    Private Function ObjectDistrict(ByVal d As DISTRICT, ByVal diNo As String) As String
        If d.AcCountyControl(d.ObjectLoc - 1) = 0 Then
            Dim s As String() = Data.Sessions.Rows.FirstOrDefault(Function(r) r(2) = diNo)
            If s IsNot Nothing Then Return s(6)
        End If
        Return diNo
    End Function

    Private Sub AccountReply(ByVal conn As ClientConnection, ByVal req() As String, ByVal fieldErr As Integer, ByVal status As Integer, ByVal account As String)
        Reply(conn, req, "03", fieldErr.ToString.PadLeft(9) & status.ToString.PadLeft(11) & account.PadRight(46))
    End Sub

    ' ---- 25/01: format key. Data = district(2) & object segment(2) & year(2) & year(2) & object;
    ' reply = the CA_FIELD_DEF key: district(2) & segment(2) & year(2) & object ----
    Private Sub FormatKey(ByVal conn As ClientConnection, ByVal req() As String)
        Dim key As String = req(10)
        If key.Length > 8 Then
            Reply(conn, req, "03", Left(key, 6) & Mid(key, 9).Trim)
        Else
            Reply(conn, req, "04", "Key too short: " & key)
        End If
    End Sub

    ' ---- 23/05: object definition by the key of 25/01 ----
    Private Sub ObjectDefinition(ByVal conn As ClientConnection, ByVal req() As String)
        Dim key As String = req(10)
        Dim f As CA_FIELD_DEF
        If Data.TryFindFieldDef(Left(key, 2), Mid(key, 3, 2), Mid(key, 5, 2), Mid(key, 7).Trim, f) Then
            Reply(conn, req, "03", f.AsString(MPE))
        Else
            Reply(conn, req, "04", "Object not on file")
        End If
    End Sub

    ' ---- 29/01: balance post. Parm 01 header (district & year), 02 BALANCE_POST record(s),
    ' 03 "End of Data"; one reply after the last part ----
    Private Sub BalancePost(ByVal conn As ClientConnection, ByVal req() As String)
        Select Case req(6)
            Case "01"
                conn.BalanceHeader = req(10)
                conn.BalanceRecords.Clear()
                Exit Sub
            Case "02"
                Dim size As Integer = CInt(Val(req(9)))
                Dim count As Integer = CInt(Val(req(8)))
                If size <= 0 OrElse count <= 1 Then
                    conn.BalanceRecords.Add(req(10))
                Else
                    For i As Integer = 0 To count - 1
                        conn.BalanceRecords.Add(Mid(req(10), i * size + 1, size))
                    Next
                End If
                Exit Sub
        End Select

        Dim header As String = If(conn.BalanceHeader, "")
        Dim records As New List(Of String)(conn.BalanceRecords)
        conn.BalanceHeader = Nothing
        conn.BalanceRecords.Clear()
        If header.Length < 4 OrElse records.Count = 0 Then
            Reply(conn, req, "04", "Error occurred posting Balances : no balance record received")
            Exit Sub
        End If
        Dim yrNo As String = Mid(header, 3, 2)
        ' Every account must be there before any balance changes.
        Dim posts As New List(Of BALANCE_POST)
        For Each text As String In records
            Dim p As BALANCE_POST
            p = p.FromString(text, MPE)
            Dim diNo As String = If(p.DiNo = "", Left(header, 2), p.DiNo)
            If Data.FindAccount(diNo, yrNo, p.Acctclass) Is Nothing Then
                ' 2: the account exists, but not in this fiscal year; 3: no such account at all.
                Dim anyYear As Boolean = Data.Accounts.Rows.Any(Function(r) r(0) = diNo AndAlso r(2) = p.Acctclass)
                Reply(conn, req, "04", "Error occurred posting Balances : Error : " & If(anyYear, "2", "3").PadLeft(9))
                Exit Sub
            End If
            posts.Add(p)
        Next
        For Each p As BALANCE_POST In posts
            Dim diNo As String = If(p.DiNo = "", Left(header, 2), p.DiNo)
            Dim acct As String() = Data.FindAccount(diNo, yrNo, p.Acctclass)
            acct(5) = DataStore.FormatAmount(DataStore.ParseAmount(acct(5)) + p.ExpAmount)
            Console.WriteLine("  posted " & DataStore.FormatAmount(p.ExpAmount) & " to " & p.Acctclass & " (" & p.RefNo & "), balance " & acct(5))
        Next
        Data.Accounts.Save()
        Reply(conn, req, "03", "Balances posted")
    End Sub

    ' ---- 36: 01 application dates (Data = year), 02 a CO value (Data = district & year & name &
    ' blanks & "L"); success is status 00 ----
    Private Sub Utilities(ByVal conn As ClientConnection, ByVal req() As String)
        Select Case req(5)
            Case "01"
                Dim yrNo As String = req(10).Trim
                Dim row As String() = Data.AppDates.Rows.FirstOrDefault(Function(r) r(0) = yrNo)
                If row Is Nothing Then
                    Reply(conn, req, "01", "No application dates for year " & yrNo)
                Else
                    Reply(conn, req, "00", row(0) & row(1) & row(2) & row(3))
                End If
            Case "02"
                Dim key As String = req(10).TrimEnd
                If key.EndsWith("L") Then key = key.Substring(0, key.Length - 1).TrimEnd
                Dim row As String() = Data.FindCoValue(Left(key, 2), Mid(key, 3, 2), Mid(key, 5).Trim)
                If row Is Nothing Then
                    Reply(conn, req, "01", "CO value " & Mid(key, 5).Trim & " not on file")
                Else
                    Reply(conn, req, "00", row(3))
                End If
            Case Else
                Reply(conn, req, "01", "Unknown utility option " & req(5))
        End Select
    End Sub

    ' ---- 54: account mapping. 01: Data = district & year; 02: Data = district & year & account ----
    Private Sub AccountMapping(ByVal conn As ClientConnection, ByVal req() As String)
        Dim diNo As String = Left(req(10), 2), yrNo As String = Mid(req(10), 3, 2)
        Select Case req(5)
            Case "01"
                If Data.Mapping.Rows.Any(Function(r) r(0) = diNo AndAlso r(1) = yrNo) Then
                    Reply(conn, req, "03", "")
                Else
                    Reply(conn, req, "04", "Account mapping is not set up for " & diNo & "/" & yrNo)
                End If
            Case "02"
                Dim account As String = Mid(req(10), 5)
                Dim row As String() = Data.Mapping.Rows.FirstOrDefault(Function(r) r(0) = diNo AndAlso r(1) = yrNo AndAlso r(2) = account)
                If row Is Nothing Then
                    Reply(conn, req, "04", "Account " & account & " is not mapped")
                Else
                    Reply(conn, req, "03", row(3))
                End If
            Case Else
                Reply(conn, req, "04", "Unknown mapping option " & req(5))
        End Select
    End Sub

    ' ---- 53: expected receivables ----
    Private Sub Expected(ByVal conn As ClientConnection, ByVal req() As String)
        Select Case req(5)
            Case "02", "03" : SearchExpected(conn, req)
            Case "04" : SaveExpected(conn, req, "XR")
            Case "05" : SaveExpected(conn, req, "AR")
            Case "06" : ExpectedActivity(conn, req, "XR")
            Case "07" : ExpectedActivity(conn, req, "AR")
            Case "08" : ExpectedExists(conn, req, "XR")
            Case "09" : ExpectedExists(conn, req, "AR")
            Case "10" : DeleteExpected(conn, req, "XR")
            Case "11" : DeleteExpected(conn, req, "AR")
            Case Else
                Reply(conn, req, "04", "Unknown receivable option " & req(5))
        End Select
    End Sub

    ''' <summary>Splits a key of district & year & number: 2+2+6 characters, or 3+4+6.</summary>
    Private Sub SplitKey(ByVal key As String, ByRef diNo As String, ByRef yrNo As String, ByRef no As String)
        key = key.Trim
        no = Right(key, 6)
        If key.Length >= 13 Then
            diNo = Right(Left(key, 3), 2)
            yrNo = Mid(key, 6, 2)
        Else
            diNo = Left(key, 2)
            yrNo = Mid(key, 3, 2)
        End If
    End Sub

    Private Function FindExpected(ByVal type As String, ByVal diNo As String, ByVal yrNo As String, ByVal no As String) As Integer
        Return Data.Expected.FindIndex(Function(r) r.Filler = type AndAlso r.DiNo = diNo AndAlso r.YrNo = yrNo AndAlso r.No = no)
    End Function

    ''' <summary>Whether receipts exist for the receivable of this type, district, year and number:
    ''' receipts are posted in the receivable's year or the year after.</summary>
    Private Function HasActivity(ByVal type As String, ByVal diNo As String, ByVal yrNo As String, ByVal no As String) As Boolean
        Dim nextYear As String = YearAfter(yrNo, 1)
        If type = "XR" Then
            Return Data.XrReceipts.Any(Function(r) r.DiNo = diNo AndAlso r.No = no AndAlso (r.YrNo = yrNo OrElse r.YrNo = nextYear))
        End If
        Return Data.ArReceipts.Any(Function(r) r.DiNo = diNo AndAlso r.No = no AndAlso (r.YrNo = yrNo OrElse r.YrNo = nextYear))
    End Function

    ' 06 (XR, key year = the receivable's year) and 07 (AR, key year = the year after the accrual):
    ' status 03 = the receivable has activity.
    Private Sub ExpectedActivity(ByVal conn As ClientConnection, ByVal req() As String, ByVal type As String)
        Dim diNo, yrNo, no As String
        SplitKey(req(10), diNo, yrNo, no)
        If type = "AR" Then yrNo = YearAfter(yrNo, -1)
        If HasActivity(type, diNo, yrNo, no) Then
            Reply(conn, req, "03", "Receivable has activity")
        Else
            Reply(conn, req, "04", "Receivable has no activity")
        End If
    End Sub

    ' 08 (XR) and 09 (AR): status 03 = the number is already on file.
    Private Sub ExpectedExists(ByVal conn As ClientConnection, ByVal req() As String, ByVal type As String)
        Dim diNo, yrNo, no As String
        SplitKey(req(10), diNo, yrNo, no)
        If FindExpected(type, diNo, yrNo, no) >= 0 Then
            Reply(conn, req, "03", type & " " & no & " is already on file")
        Else
            Reply(conn, req, "04", type & " " & no & " is not on file")
        End If
    End Sub

    ' 10 (XR) and 11 (AR): delete (the description is marked "DELETED "); refused with activity.
    Private Sub DeleteExpected(ByVal conn As ClientConnection, ByVal req() As String, ByVal type As String)
        Dim diNo, yrNo, no As String
        SplitKey(req(10), diNo, yrNo, no)
        Dim i As Integer = FindExpected(type, diNo, yrNo, no)
        If i < 0 Then
            Reply(conn, req, "04", type & " " & no & " is not on file")
            Exit Sub
        End If
        Dim r As D_AR_EXPECTED = Data.Expected(i)
        If r.Desc.StartsWith("DELETED ") Then
            Reply(conn, req, "04", type & " " & no & " has already been deleted")
        ElseIf HasActivity(type, diNo, yrNo, no) Then
            Reply(conn, req, "04", "Receivable has activity.  Cannot delete.")
        Else
            r.Desc = "DELETED " & r.Desc
            r.AuditDate = Today
            r.AuditTime = Stamp()
            r.AuditId = conn.UserName
            Data.Expected(i) = r
            Data.SaveExpected()
            Reply(conn, req, "03", type & " " & no & " deleted")
        End If
    End Sub

    ' 04 (XR) and 05 (AR): add or change an expected receivable (the same option does both).
    Private Sub SaveExpected(ByVal conn As ClientConnection, ByVal req() As String, ByVal type As String)
        Dim r As D_AR_EXPECTED
        r = r.FromString(req(10), MPE)
        If Not IsNumeric(r.No) Then
            Reply(conn, req, "04", "Invalid receivable number '" & r.No & "'")
            Exit Sub
        End If
        r.No = CInt(r.No).ToString("000000")
        Dim d As DISTRICT
        If Not Data.TryFindDistrict(r.DiNo, r.YrNo, d) Then
            Reply(conn, req, "04", "District/year " & r.DiNo & "/" & r.YrNo & " not on file")
            Exit Sub
        End If
        Dim acct As String() = Data.FindAccount(r.DiNo, r.YrNo, r.Acctclass)
        If acct Is Nothing Then
            Reply(conn, req, "04", "Account not on file: " & Data.FormatAccount(r.DiNo, r.YrNo, r.Acctclass))
            Exit Sub
        ElseIf acct(4) <> "O" Then
            Reply(conn, req, "04", "Account not open: " & Data.FormatAccount(r.DiNo, r.YrNo, r.Acctclass))
            Exit Sub
        End If
        Dim f As CA_FIELD_DEF
        If Not Data.TryFindFieldDef(ObjectDistrict(d, r.DiNo), d.ObjectLoc.ToString("00"), r.YrNo, r.GlOb, f) Then
            Reply(conn, req, "04", "Receivable object " & r.GlOb & " not on file")
            Exit Sub
        End If

        r.Filler = type
        r.AuditDate = Today
        r.AuditTime = Stamp()
        r.AuditId = conn.UserName
        Dim i As Integer = FindExpected(type, r.DiNo, r.YrNo, r.No)
        If i < 0 Then
            Data.Expected.Add(r)
            Data.SaveExpected()
            Reply(conn, req, "03", type & " " & r.No & " added")
            Exit Sub
        End If
        Dim old As D_AR_EXPECTED = Data.Expected(i)
        If old.Desc.StartsWith("DELETED ") Then
            Reply(conn, req, "04", type & " " & r.No & " has been deleted and cannot be changed")
        ElseIf HasActivity(type, r.DiNo, r.YrNo, r.No) AndAlso (old.Amount <> r.Amount OrElse old.Acctclass <> r.Acctclass OrElse old.GlOb <> r.GlOb OrElse old.Kind <> r.Kind) Then
            Reply(conn, req, "04", "Receivable has activity.  Only the description can be changed.")
        Else
            Data.Expected(i) = r
            Data.SaveExpected()
            Reply(conn, req, "03", type & " " & r.No & " changed")
        End If
    End Sub

    ' 02/03: search. Data: 22 fields, each ending in "|": district, from year, to year, AR Y/N,
    ' XR Y/N, via (3 both, 2 revenue, 1 reserve), from/to number, from/to date (yyyyMMdd), from/to
    ' reference, description (contained), account ("?" or blank = any character), from/to amount in
    ' cents (0 = no bound), from/to audit date, from/to audit id, receivable object (8 digits),
    ' years back. Replies: 01 start, 05 candidates, 06 progress, 02 chunks, 03 end.
    Private Sub SearchExpected(ByVal conn As ClientConnection, ByVal req() As String)
        Dim f() As String = req(10).Split("|"c)
        If f.Length < 22 Then ReDim Preserve f(21)
        For i As Integer = 0 To f.Length - 1
            f(i) = If(f(i), "").Trim
        Next
        Dim diNo As String = f(0)
        Dim toYear As Integer = CInt(Val(f(2)))
        Dim fromYear As Integer = CInt(Val(f(1)))
        Dim yearsBack As Integer = CInt(Val(f(21)))
        ' On the posting tab (from year before to year) "years back" sets how far back the search goes.
        If fromYear < toYear AndAlso yearsBack >= 1 Then fromYear = toYear - yearsBack

        Dim candidates As List(Of D_AR_EXPECTED) = Data.Expected.Where(Function(r) r.DiNo = diNo AndAlso CInt(Val(r.YrNo)) >= fromYear AndAlso CInt(Val(r.YrNo)) <= toYear).ToList
        Reply(conn, req, "01", "")
        Reply(conn, req, "05", candidates.Count.ToString)
        Dim found As New List(Of D_AR_EXPECTED)
        For n As Integer = 0 To candidates.Count - 1
            If Matches(candidates(n), f) Then found.Add(candidates(n))
            If (n + 1) Mod 100 = 0 Then Reply(conn, req, "06", (n + 1).ToString)
        Next
        Reply(conn, req, "06", candidates.Count.ToString)
        found = found.OrderBy(Function(r) r.Filler).ThenBy(Function(r) r.YrNo).ThenBy(Function(r) r.No).ToList
        For start As Integer = 0 To found.Count - 1 Step 50
            ReplyRecords(conn, req, found.Skip(start).Take(50).Select(Function(r) r.AsString(MPE)).ToList)
        Next
        Reply(conn, req, "03", "")
        Console.WriteLine("  " & found.Count & " of " & candidates.Count & " qualified")
    End Sub

    Private Function Matches(ByVal r As D_AR_EXPECTED, ByVal f() As String) As Boolean
        If r.Filler = "AR" AndAlso f(3) <> "Y" Then Return False
        If r.Filler = "XR" AndAlso f(4) <> "Y" Then Return False
        If r.Filler = "XR" Then
            If f(5) = "2" AndAlso r.Kind <> "1" Then Return False
            If f(5) = "1" AndAlso r.Kind = "1" Then Return False
        End If
        If Not InRange(r.No, f(6), f(7)) Then Return False
        If Not InRange(DateText(r.DateStamp), f(8), f(9)) Then Return False
        If Not InRange(r.Reference, f(10), f(11)) Then Return False
        If f(12) <> "" AndAlso r.Desc.IndexOf(f(12), StringComparison.OrdinalIgnoreCase) < 0 Then Return False
        If Not AccountMatches(r.Acctclass, f(13)) Then Return False
        Dim cents As Decimal = r.Amount * 100
        Dim fromCents As Decimal = Math.Round(DataStore.ParseAmount(f(14)))
        Dim toCents As Decimal = Math.Round(DataStore.ParseAmount(f(15)))
        If fromCents <> 0 AndAlso cents < fromCents Then Return False
        If toCents <> 0 AndAlso cents > toCents Then Return False
        If Not InRange(DateText(r.AuditDate), f(16), f(17)) Then Return False
        ' An audit-ID bound is compared with as many of the stored ID's first characters as it has.
        If Not InRange(Left(r.AuditId, f(18).Length), f(18), "") OrElse Not InRange(Left(r.AuditId, f(19).Length), "", f(19)) Then Return False
        If f(20) <> "" AndAlso Not DataStore.SameCode(r.GlOb, f(20)) Then Return False
        Return True
    End Function

    Private Function DateText(ByVal d As Date) As String
        If d = Date.MinValue OrElse d = #12/31/1899# Then Return ""
        Return d.ToString("yyyyMMdd", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Whether value lies between the bounds given (a blank bound is open); numbers are
    ''' compared as numbers, anything else as text ignoring case.</summary>
    Private Function InRange(ByVal value As String, ByVal low As String, ByVal high As String) As Boolean
        value = If(value, "").Trim
        If low <> "" AndAlso Compare(value, low) < 0 Then Return False
        If high <> "" AndAlso Compare(value, high) > 0 Then Return False
        Return True
    End Function

    Private Function Compare(ByVal a As String, ByVal b As String) As Integer
        If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a).CompareTo(CDec(b))
        Return String.Compare(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Private Function AccountMatches(ByVal account As String, ByVal pattern As String) As Boolean
        If pattern.Replace("?", "").Trim = "" Then Return True
        account = If(account, "").PadRight(pattern.Length)
        For i As Integer = 0 To pattern.Length - 1
            If pattern(i) <> "?"c AndAlso pattern(i) <> " "c AndAlso pattern(i) <> account(i) Then Return False
        Next
        Return True
    End Function

    ' ---- 55 (XR receipts, D_AR_RECEIVED) and 56 (AR receipts, AR_RECEIVED) ----
    ' 01 list: Data = district(2) & year(2) & number(6) of the receivable (or its D_AR_EXPECTED
    '    record); the receipts posted in its year and the year after, by year and line: 01, 02, 03.
    ' 02 add: Data = the receipt; the server gives it its line number (SeqNo) and audit stamp.
    ' 03 change: Data = the receipt as loaded & the changed receipt; reply "message|stored record".
    ' 04 delete: Data = the receipt (or district & year & number & SeqNo(4)).
    ' Both kinds are handled as D_AR_RECEIVED; the two record types share one layout.
    Private Sub XrReceipts(ByVal conn As ClientConnection, ByVal req() As String)
        Dim list As New List(Of D_AR_RECEIVED)(Data.XrReceipts)
        If Receipts(conn, req, "XR", list) Then
            Data.XrReceipts.Clear()
            Data.XrReceipts.AddRange(list)
            Data.SaveXrReceipts()
        End If
    End Sub

    Private Sub ArReceipts(ByVal conn As ClientConnection, ByVal req() As String)
        Dim list As New List(Of D_AR_RECEIVED)
        For Each a As AR_RECEIVED In Data.ArReceipts
            Dim r As D_AR_RECEIVED
            list.Add(r.FromString(a.AsString(MPE), MPE))
        Next
        If Receipts(conn, req, "AR", list) Then
            Data.ArReceipts.Clear()
            For Each r As D_AR_RECEIVED In list
                Dim a As AR_RECEIVED
                Data.ArReceipts.Add(a.FromString(r.AsString(MPE), MPE))
            Next
            Data.SaveArReceipts()
        End If
    End Sub

    ''' <summary>Works one receipt request on the list; True when the list changed.</summary>
    Private Function Receipts(ByVal conn As ClientConnection, ByVal req() As String, ByVal type As String, ByVal list As List(Of D_AR_RECEIVED)) As Boolean
        Select Case req(5)
            Case "01"
                Dim diNo, yrNo, no As String
                If req(10).Trim.Length > 13 Then
                    Dim e As D_AR_EXPECTED
                    e = e.FromString(req(10), MPE)
                    diNo = e.DiNo : yrNo = e.YrNo : no = e.No
                Else
                    SplitKey(req(10), diNo, yrNo, no)
                End If
                Dim nextYear As String = YearAfter(yrNo, 1)
                Dim lines As List(Of String) = list.Where(Function(r) r.DiNo = diNo AndAlso r.No = no AndAlso (r.YrNo = yrNo OrElse r.YrNo = nextYear)) _
                    .OrderBy(Function(r) r.YrNo).ThenBy(Function(r) r.SeqNo).Select(Function(r) r.AsString(MPE)).ToList
                Reply(conn, req, "01", "")
                ReplyRecords(conn, req, lines)
                Reply(conn, req, "03", "")
                Return False

            Case "02"
                Dim r As D_AR_RECEIVED
                r = r.FromString(req(10), MPE)
                Dim refusal As String = CheckReceipt(r, type, list, -1)
                If refusal <> "" Then
                    Reply(conn, req, "04", refusal)
                    Return False
                End If
                r.SeqNo = list.Where(Function(x) x.DiNo = r.DiNo AndAlso x.YrNo = r.YrNo AndAlso x.No = r.No).Select(Function(x) x.SeqNo).DefaultIfEmpty(0).Max + 1
                r.AuditDate = Today
                r.AuditTime = Stamp()
                r.AuditId = conn.UserName
                list.Add(r)
                Reply(conn, req, "03", If(r.Kind = "F", "Final", "Partial") & " receipt " & r.SeqNo & " for " & type & " " & r.No & " added")
                Return True

            Case "03"
                Dim old, r As D_AR_RECEIVED
                ' The two records have the same width: split the data in halves.
                Dim half As Integer = req(10).Length \ 2
                old = old.FromString(Left(req(10), half), MPE)
                r = r.FromString(Mid(req(10), half + 1), MPE)
                Dim i As Integer = list.FindIndex(Function(x) x.DiNo = old.DiNo AndAlso x.YrNo = old.YrNo AndAlso x.No = old.No AndAlso x.SeqNo = old.SeqNo)
                If i < 0 Then
                    Reply(conn, req, "04", "Receipt " & old.SeqNo & " for " & type & " " & old.No & " is not on file")
                    Return False
                End If
                Dim refusal As String = CheckReceipt(r, type, list, i)
                If refusal <> "" Then
                    Reply(conn, req, "04", refusal)
                    Return False
                End If
                r.DiNo = old.DiNo : r.YrNo = old.YrNo : r.No = old.No : r.SeqNo = old.SeqNo
                r.AuditDate = Today
                r.AuditTime = Stamp()
                r.AuditId = conn.UserName
                list(i) = r
                Reply(conn, req, "03", "Receipt " & r.SeqNo & " for " & type & " " & r.No & " changed|" & r.AsString(MPE))
                Return True

            Case "04"
                Dim diNo, yrNo, no As String, seq As Integer
                If req(10).Length >= 20 Then
                    Dim r As D_AR_RECEIVED
                    r = r.FromString(req(10), MPE)
                    diNo = r.DiNo : yrNo = r.YrNo : no = r.No : seq = r.SeqNo
                Else
                    SplitKey(Left(req(10).Trim, 10), diNo, yrNo, no)
                    seq = CInt(Val(Mid(req(10).Trim, 11)))
                End If
                Dim i As Integer = list.FindIndex(Function(x) x.DiNo = diNo AndAlso x.YrNo = yrNo AndAlso x.No = no AndAlso x.SeqNo = seq)
                If i < 0 Then
                    Reply(conn, req, "04", "Receipt " & seq & " for " & type & " " & no & " is not on file")
                    Return False
                End If
                list.RemoveAt(i)
                Reply(conn, req, "03", "Receipt " & seq & " for " & type & " " & no & " deleted")
                Return True

            Case Else
                Reply(conn, req, "04", "Unknown receipt option " & req(5))
                Return False
        End Select
    End Function

    ''' <summary>Why a receipt cannot be stored ("" when it can): the receivable must be on file (in the
    ''' receipt's year or the year before) and not deleted, and no other final
    ''' receipt may exist for it. skip is the index of the receipt being changed (-1 on add).</summary>
    Private Function CheckReceipt(ByVal r As D_AR_RECEIVED, ByVal type As String, ByVal list As List(Of D_AR_RECEIVED), ByVal skip As Integer) As String
        Dim no As String = If(r.No, "").Trim
        Dim i As Integer = FindExpected(type, r.DiNo, r.YrNo, no)
        Dim expYear As String = r.YrNo
        If i < 0 Then
            expYear = YearAfter(r.YrNo, -1)
            i = FindExpected(type, r.DiNo, expYear, no)
        End If
        If i < 0 Then Return type & " " & no & " is not on file"
        If Data.Expected(i).Desc.StartsWith("DELETED ") Then Return type & " " & no & " has been deleted"
        If r.Kind = "F" Then
            Dim nextYear As String = YearAfter(expYear, 1)
            For n As Integer = 0 To list.Count - 1
                Dim x As D_AR_RECEIVED = list(n)
                If n <> skip AndAlso x.Kind = "F" AndAlso x.DiNo = r.DiNo AndAlso x.No = no AndAlso (x.YrNo = expYear OrElse x.YrNo = nextYear) Then
                    Return "A final receipt has already been posted for " & type & " " & no
                End If
            Next
        End If
        Return ""
    End Function

End Module
