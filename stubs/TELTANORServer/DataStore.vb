' Stand-in for the maker's application server: the data it keeps. Everything lives in plain text
' files in the server's working folder (a copy of the checked-in seed in data/), read at start and
' rewritten whenever a request changes them.
'
' Record files hold one record a line, in the fixed-width layout of the GLDSYS record types
' (AsString/FromString with ServerDataType "MPE"): DISTRICT.txt, CSSF_OPTION.txt, M_FIELD_MASTER.txt,
' PROGRAM_OPTION.txt, CA_FIELD_DEF.txt, M_CONTROL_OBJS.txt, D_AR_EXPECTED.txt (AR and XR
' receivables, Filler holding the type), D_AR_RECEIVED.txt (receipts against XR receivables) and
' AR_RECEIVED.txt (receipts against AR receivables).
' The server's own files are pipe-delimited tables (the last column takes the rest of the line):
' sessions.txt, modulesecurity.txt, usersec.txt, settings.txt, accounts.txt, appdates.txt,
' covalues.txt, odometers.txt, mapping.txt. Lines starting with "#" are comments and are kept when a
' file is rewritten.
Imports System.IO
Imports System.Globalization
Imports TELTANORSystem.Databases.GLDSYS

''' <summary>The lines of one data file, its comment lines kept apart.</summary>
Friend Class DataFile
    Public ReadOnly Path As String
    Public ReadOnly Comments As New List(Of String)
    Public ReadOnly Lines As New List(Of String)

    Public Sub New(ByVal folder As String, ByVal name As String)
        Path = IO.Path.Combine(folder, name)
        If Not File.Exists(Path) Then Exit Sub
        For Each line As String In File.ReadAllLines(Path)
            If line.StartsWith("#") Then
                Comments.Add(line)
            ElseIf line.Trim <> "" Then
                Lines.Add(line)
            End If
        Next
    End Sub

    Public Sub Save(ByVal newLines As IEnumerable(Of String))
        Lines.Clear()
        Lines.AddRange(newLines)
        Dim all As New List(Of String)(Comments)
        all.AddRange(Lines)
        File.WriteAllLines(Path, all.ToArray)
    End Sub
End Class

''' <summary>A pipe-delimited table of the server's own.</summary>
Friend Class TextTable
    Private ReadOnly _file As DataFile
    Private ReadOnly _columns As Integer
    Public ReadOnly Rows As New List(Of String())

    Public Sub New(ByVal folder As String, ByVal name As String, ByVal columns As Integer)
        _file = New DataFile(folder, name)
        _columns = columns
        For Each line As String In _file.Lines
            Dim parts() As String = line.Split(New Char() {"|"c}, columns)
            If parts.Length < columns Then ReDim Preserve parts(columns - 1)
            For i As Integer = 0 To columns - 1
                parts(i) = If(parts(i), "")
            Next
            Rows.Add(parts)
        Next
    End Sub

    Public Sub Save()
        _file.Save(Rows.Select(Function(r) String.Join("|", r)))
    End Sub
End Class

''' <summary>All the data of the stand-in server. Callers hold DataLock while they use it.</summary>
Friend Class DataStore
    Public Const MPE As String = "MPE"
    Public ReadOnly DataLock As New Object
    Private ReadOnly _folder As String

    Public Sessions As TextTable        ' SessionID|UserName|DiNo|YrNo|Site|DiName|CSSFDiNo|WriteAccess
    Public ModuleSecurity As TextTable  ' UserName|App|Module|Program|Enabled|Access
    Public UserSec As TextTable         ' UserName|USERSEC record (70 characters)
    Public Settings As TextTable        ' UserName|App|Module|Section|Key|Value
    Public Accounts As TextTable        ' DiNo|YrNo|Account|Pseudo|Status|Balance|Title
    Public AppDates As TextTable        ' YrNo|AppDate|FyBegin|FyEnd (yyyyMMdd)
    Public CoValues As TextTable        ' DiNo|YrNo|Name|Value
    Public Odometers As TextTable       ' DiNo|YrNo|Type|NextNo
    Public Mapping As TextTable         ' DiNo|YrNo|Account|MappedAccount

    Public Districts As New List(Of DISTRICT)
    Public FieldDefs As New List(Of CA_FIELD_DEF)
    Public ControlObjs As New List(Of M_CONTROL_OBJS)
    Public Expected As New List(Of D_AR_EXPECTED)
    Public XrReceipts As New List(Of D_AR_RECEIVED)
    Public ArReceipts As New List(Of AR_RECEIVED)

    Private _expectedFile, _xrReceiptFile, _arReceiptFile As DataFile

    Public Sub New(ByVal folder As String)
        _folder = folder
        Load()
    End Sub

    ''' <summary>Reads every file of the working folder.</summary>
    Public Sub Load()
        Sessions = New TextTable(_folder, "sessions.txt", 8)
        ModuleSecurity = New TextTable(_folder, "modulesecurity.txt", 6)
        UserSec = New TextTable(_folder, "usersec.txt", 2)
        Settings = New TextTable(_folder, "settings.txt", 6)
        Accounts = New TextTable(_folder, "accounts.txt", 7)
        AppDates = New TextTable(_folder, "appdates.txt", 4)
        CoValues = New TextTable(_folder, "covalues.txt", 4)
        Odometers = New TextTable(_folder, "odometers.txt", 4)
        Mapping = New TextTable(_folder, "mapping.txt", 4)

        Districts.Clear()
        For Each line As String In MasterFileLines("GLDSYS.DISTRICT")
            Dim r As New DISTRICT
            Districts.Add(r.FromString(line, MPE))
        Next
        FieldDefs.Clear()
        For Each line As String In New DataFile(_folder, "CA_FIELD_DEF.txt").Lines
            Dim r As New CA_FIELD_DEF
            FieldDefs.Add(r.FromString(line, MPE))
        Next
        ControlObjs.Clear()
        For Each line As String In New DataFile(_folder, "M_CONTROL_OBJS.txt").Lines
            Dim r As New M_CONTROL_OBJS("")
            ControlObjs.Add(r.FromString(line, MPE))
        Next

        _expectedFile = New DataFile(_folder, "D_AR_EXPECTED.txt")
        Expected.Clear()
        For Each line As String In _expectedFile.Lines
            Dim r As New D_AR_EXPECTED
            Expected.Add(r.FromString(line, MPE))
        Next
        _xrReceiptFile = New DataFile(_folder, "D_AR_RECEIVED.txt")
        XrReceipts.Clear()
        For Each line As String In _xrReceiptFile.Lines
            Dim r As New D_AR_RECEIVED
            XrReceipts.Add(r.FromString(line, MPE))
        Next
        _arReceiptFile = New DataFile(_folder, "AR_RECEIVED.txt")
        ArReceipts.Clear()
        For Each line As String In _arReceiptFile.Lines
            Dim r As New AR_RECEIVED
            ArReceipts.Add(r.FromString(line, MPE))
        Next
    End Sub

    ''' <summary>The records of a master file ("GLDSYS.DISTRICT" reads DISTRICT.txt), each as the
    ''' record type's AsString; none for a file the server does not hold.</summary>
    Public Function MasterFileLines(ByVal name As String) As List(Of String)
        Dim result As New List(Of String)
        Dim recordName As String = name.Substring(name.LastIndexOf("."c) + 1).Trim.ToUpperInvariant
        Dim lines As List(Of String) = New DataFile(_folder, recordName & ".txt").Lines
        For Each line As String In lines
            Select Case recordName
                Case "DISTRICT"
                    Dim r As New DISTRICT
                    result.Add(r.FromString(line, MPE).AsString(MPE))
                Case "CSSF_OPTION"
                    Dim r As New CSSF_OPTION
                    result.Add(r.FromString(line, MPE).AsString(MPE))
                Case "M_FIELD_MASTER"
                    Dim r As New M_FIELD_MASTER
                    result.Add(r.FromString(line, MPE).AsString(MPE))
                Case "PROGRAM_OPTION"
                    Dim r As New PROGRAM_OPTION
                    result.Add(r.FromString(line, MPE).AsString(MPE))
            End Select
        Next
        Return result
    End Function

    Public Sub SaveExpected()
        _expectedFile.Save(Expected.Select(Function(r) r.AsString(MPE)))
    End Sub

    Public Sub SaveXrReceipts()
        _xrReceiptFile.Save(XrReceipts.Select(Function(r) r.AsString(MPE)))
    End Sub

    Public Sub SaveArReceipts()
        _arReceiptFile.Save(ArReceipts.Select(Function(r) r.AsString(MPE)))
    End Sub

    ' ---- look-ups shared by the command handlers ----

    Public Function FindSession(ByVal sessionId As String) As String()
        Return Sessions.Rows.FirstOrDefault(Function(r) r(0) = sessionId.Trim)
    End Function

    ''' <summary>Finds the district record of a district and year.</summary>
    Public Function TryFindDistrict(ByVal diNo As String, ByVal yrNo As String, ByRef found As DISTRICT) As Boolean
        For Each d As DISTRICT In Districts
            If d.No = diNo AndAlso d.YrNo = yrNo Then
                found = d
                Return True
            End If
        Next
        Return False
    End Function

    Public Function FindAccount(ByVal diNo As String, ByVal yrNo As String, ByVal account As String) As String()
        Return Accounts.Rows.FirstOrDefault(Function(r) r(0) = diNo AndAlso r(1) = yrNo AndAlso r(2) = account)
    End Function

    Public Function FindAccountByPseudo(ByVal diNo As String, ByVal yrNo As String, ByVal pseudo As String) As String()
        Return Accounts.Rows.FirstOrDefault(Function(r) r(0) = diNo AndAlso r(1) = yrNo AndAlso r(3) <> "" AndAlso String.Equals(r(3), pseudo, StringComparison.OrdinalIgnoreCase))
    End Function

    ''' <summary>The account class with the district's delimiters after each segment.</summary>
    Public Function FormatAccount(ByVal diNo As String, ByVal yrNo As String, ByVal account As String) As String
        Dim d As DISTRICT
        If Not TryFindDistrict(diNo, yrNo, d) Then Return account
        Dim result As String = ""
        For i As Integer = 0 To d.AcNoFields - 1
            result &= Mid(account.PadRight(d.AcctclassLen), d.AcFieldStart(i), d.AcFieldLen(i)) & d.AcFieldDelim(i)
        Next
        Return result
    End Function

    ''' <summary>Finds an object's definition for a district, segment and year (codes compared as
    ''' numbers when both are numeric).</summary>
    Public Function TryFindFieldDef(ByVal diNo As String, ByVal fieldLoc As String, ByVal yrNo As String, ByVal objt As String, ByRef found As CA_FIELD_DEF) As Boolean
        For Each f As CA_FIELD_DEF In FieldDefs
            If f.DiNo = diNo AndAlso SameCode(f.FieldLoc, fieldLoc) AndAlso f.YrNo = yrNo AndAlso SameCode(f.FieldValue, objt) Then
                found = f
                Return True
            End If
        Next
        Return False
    End Function

    Public Shared Function SameCode(ByVal a As String, ByVal b As String) As Boolean
        a = If(a, "").Trim : b = If(b, "").Trim
        If a = "" OrElse b = "" Then Return a = b
        If IsNumeric(a) AndAlso IsNumeric(b) Then Return CDec(a) = CDec(b)
        Return String.Equals(a, b, StringComparison.OrdinalIgnoreCase)
    End Function

    Public Function FindCoValue(ByVal diNo As String, ByVal yrNo As String, ByVal name As String) As String()
        Return CoValues.Rows.FirstOrDefault(Function(r) r(0) = diNo AndAlso r(1) = yrNo AndAlso String.Equals(r(2), name, StringComparison.OrdinalIgnoreCase))
    End Function

    Public Shared Function ParseAmount(ByVal text As String) As Decimal
        Dim value As Decimal
        Decimal.TryParse(If(text, "").Trim, NumberStyles.Float, CultureInfo.InvariantCulture, value)
        Return value
    End Function

    Public Shared Function FormatAmount(ByVal value As Decimal) As String
        Return value.ToString("0.00", CultureInfo.InvariantCulture)
    End Function
End Class
