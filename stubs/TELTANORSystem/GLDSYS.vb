' Stand-in for the maker's record types (client framework, namespace TELTANORSystem.Databases.GLDSYS): the
' records the program and the stand-in server exchange, with this project's own fixed-width layouts.
'
' Every record has ONE layout, whatever the ServerDataType passed in. AsString writes it; FromString reads
' it and also accepts a record whose trailing blanks were trimmed (it pads first). The stand-in server keeps
' its data as text files of AsString lines, so seed lines can be written by hand from the tables below.
' Positions are 1-based; "pos" is the first character of the field.
'
' Field formats:
'   A  text, left-aligned, padded with blanks (cut to the width). FromString removes trailing blanks, so an
'      all-blank field comes back as "" (never Nothing).
'   N  Integer, right-aligned, zero-padded (e.g. AuditTime 9301500 -> "09301500"). Blank reads as 0.
'   D  Date as yyyyMMdd. AsString writes blanks for an unset date (#1/1/0001#) and for #12/31/1899#;
'      FromString reads blanks or "00000000" as #12/31/1899# (the program's "no date").
'   $  Decimal amount, 17 characters: sign ("+" or "-"), 13 digits, ".", 2 decimals, invariant culture,
'      e.g. 1250 -> "+0000000001250.00", -12.5 -> "-0000000000012.50". Blank reads as 0.
'
' DISTRICT (master file GLDSYS.DISTRICT; key No & YrNo) - 260 characters
'   pos  1  No            A  2   district, e.g. "05"
'   pos  3  YrNo          A  2   year, e.g. "26"
'   pos  5  Name          A 30   district name
'   pos 35  AcctTitle     A 60   account column title, lined up with the formatted account
'   pos 95  AcctclassLen  N  2   total length of the account class (sum of the segment lengths)
'   pos 97  AcctPreset    A 50   default account class for new receivables (no delimiters)
'   pos 147 AcNoFields    N  2   number of segments (at most 10)
'   pos 149 ObjectLoc     N  2   1-based number of the object segment
'   pos 151 ten segment slots of 11 characters each; slot i (0-based) starts at 151 + 11 * i and holds
'           element i of the 0-based arrays:
'           +0 AcFieldLen(i)       N 2   segment length
'           +2 AcFieldStart(i)     N 2   1-based position of the segment in the account class
'           +4 AcFieldType(i)      A 1   "N" numeric, anything else not
'           +5 AcFieldDelim(i)     A 1   delimiter shown after the segment; blank = none (reads as "")
'           +6 AcFieldId(i)        A 4   M_FIELD_MASTER key of the segment
'           +10 AcCountyControl(i) N 1   0 = the object is checked under the CSSF district, else under the district
'           Unused slots are blank.
'
' D_AR_EXPECTED (expected receivable; commands 53) - 229 characters
'   pos  1  DiNo          A  2
'   pos  3  YrNo          A  2
'   pos  5  No            A  6   receivable number, "000123"
'   pos 11  Filler        A  2   "AR" or "XR" (the server fills it in; the program sends it blank)
'   pos 13  RefDist       A  2
'   pos 15  RefYear       A  2
'   pos 17  Kind          A  1   "1" via revenue, "0" not
'   pos 18  DateStamp     D  8
'   pos 26  Reference     A  6
'   pos 32  Acctclass     A 50   account class, no delimiters
'   pos 82  Desc          A 30   a "DELETED" prefix marks a deleted receivable
'   pos 112 Amount        $ 17
'   pos 129 GlOb          A  8   receivable object, 8 digits "00004110"
'   pos 137 Vendor        A 10
'   pos 147 Po            A  8
'   pos 155 AuditDate     D  8
'   pos 163 AuditId       A  8
'   pos 171 AuditTime     N  8   HHMMSScc
'   pos 179 MapAcctclass  A 50
'   pos 229 MapFlag       A  1
'
' D_AR_RECEIVED (current-year "XR" receipt; commands 55) and AR_RECEIVED (accrual "AR" receipt; commands 56)
' share one layout - 218 characters
'   pos  1  DiNo          A  2
'   pos  3  YrNo          A  2
'   pos  5  No            A  6   receivable number
'   pos 11  SeqNo         N  4   line number of the receipt within the receivable (the program sends 0 on add)
'   pos 15  RefDist       A  2
'   pos 17  RefYear       A  2
'   pos 19  Kind          A  1   "P" partial, "F" final
'   pos 20  PostType      A  1   "1" revenue, "0" not, blank (AR)
'   pos 21  Acctclass     A 50
'   pos 71  Desc          A 30
'   pos 101 DateStamp     D  8   receipt date
'   pos 109 DateEnt       D  8   entry (application) date
'   pos 117 UseXrGlObFlag A  1
'   pos 118 GlOb          A  8
'   pos 126 DebitObjtFlag A  1
'   pos 127 DebitObjt     A  8
'   pos 135 Amount        $ 17
'   pos 152 ReconAmount   $ 17   over/under amount
'   pos 169 ReconOb       A  8   over/under object, 8 digits ("00000000" when none; the program CInt's it)
'   pos 177 Deposit       A  6
'   pos 183 AuditDate     D  8
'   pos 191 AuditId       A  8
'   pos 199 AuditTime     N  8   HHMMSScc
'   pos 207 Filler        A 12
'   (Tag is not part of the layout; the program only copies it.)
'
' ODOMETER (command 11) - 12 characters
'   pos  1  Key           A  6   district(2) & year(2) & "AR" or "AS", e.g. "0526AR"
'   pos  7  NextNo        N  6   next receivable number
'
' CSSF_OPTION (master file GLDSYS.CSSF_OPTION; key Key) - 18 characters
'   pos  1  Key           A  2   "00"
'   pos  3  ArPost        A  8   default receivable object for XR, digits
'   pos 11  ArSetup       A  8   default receivable object for AR, digits
'
' M_FIELD_MASTER (master file GLDSYS.M_FIELD_MASTER; key FieldId) - 34 characters
'   pos  1  FieldId       A  4   e.g. "FUND"
'   pos  5  FieldName     A 30
'
' CA_FIELD_DEF (object definition; command 23/05) - 46 characters
'   pos  1  DiNo          A  2   district the object is defined under
'   pos  3  FieldLoc      A  2   segment number of the object, "03"
'   pos  5  YrNo          A  2
'   pos  7  FieldValue    A  8   the object code as the account shows it, e.g. "5110"
'   pos 15  GlType        A  2   "CA" cash, "CT" control, anything else an ordinary object
'   pos 17  Name          A 30   description
'
' PROGRAM_OPTION (master file GLDSYS.PROGRAM_OPTION; key DiNo & PgName) - 48 characters
'   pos  1  DiNo          A  2
'   pos  3  PgName        A  6   "ARS010", "ARS011", "ARSCTL"
'   pos  9  Data          A 40   the option text, read by position (ARS010/ARS011: character 2 "Y" = auto numbering)
'
' M_CONTROL_OBJS (control object; command 13/01, kept by GLMT04) - 18 characters
'   pos  1  GlobjDiNo     A  2
'   pos  3  GlobjYrNo     A  2
'   pos  5  GlobjKey      A  8   sub-key, blank when none
'   pos 13  GlobjType     A  6   e.g. "FNDDEP"
'
' BALANCE_POST (balance posting; command 29/01 status 02) - 81 characters
'   pos  1  DiNo          A  2
'   pos  3  Acctclass     A 50
'   pos 53  ExpAmount     $ 17
'   pos 70  RefNo         A  8   type & number, "AR000123"
'   pos 78  RefType       A  2   "AR" or "XR"
'   pos 80  TransType     A  2   "GL"
'
' USERSEC (a user's rights on one program; XDS USERSEC) - 70 characters
'   cols 1-6 program name, 7 access_flag, 8 add_flag, 9 change_flag, 10 delete_flag, 11 inspect_flag,
'   12-19 ar_post (blank or an object number), 20-70 blank.
'
' GLMT04 GetGLMT04 sends command 13 option 01 ("00", "N") with data district(2) & year(2), e.g. "0526"; the
' server answers status 01 (start), 02 (chunks of M_CONTROL_OBJS records) and 03 (done) or 04 (failed).
Imports System.Globalization

Namespace TELTANORSystem.Databases.GLDSYS

    ''' <summary>Writes the fields of one fixed-width record.</summary>
    Friend NotInheritable Class RecordWriter
        Private ReadOnly _text As New System.Text.StringBuilder

        Public Sub Text(ByVal value As String, ByVal width As Integer)
            Dim s As String = If(value, "")
            If s.Length > width Then s = s.Substring(0, width)
            _text.Append(s.PadRight(width))
        End Sub

        Public Sub Number(ByVal value As Integer, ByVal width As Integer)
            _text.Append(value.ToString(New String("0"c, width), CultureInfo.InvariantCulture))
        End Sub

        Public Sub DateField(ByVal value As Date)
            If value = Date.MinValue OrElse value = RecordReader.NoDate Then
                _text.Append(Space(8))
            Else
                _text.Append(value.ToString("yyyyMMdd", CultureInfo.InvariantCulture))
            End If
        End Sub

        Public Sub Amount(ByVal value As Decimal)
            Dim rounded As Decimal = Math.Round(value, 2, MidpointRounding.AwayFromZero)
            _text.Append(If(rounded < 0, "-", "+"))
            _text.Append(Math.Abs(rounded).ToString("0000000000000.00", CultureInfo.InvariantCulture))
        End Sub

        Public Overrides Function ToString() As String
            Return _text.ToString()
        End Function
    End Class

    ''' <summary>Reads the fields of one fixed-width record in order; a short record is padded with blanks first.</summary>
    Friend NotInheritable Class RecordReader
        Public Shared ReadOnly NoDate As Date = #12/31/1899#

        Private ReadOnly _text As String
        Private _pos As Integer

        Public Sub New(ByVal text As String, ByVal width As Integer)
            _text = If(text, "").PadRight(width)
        End Sub

        Private Function Raw(ByVal width As Integer) As String
            Dim s As String = _text.Substring(_pos, width)
            _pos += width
            Return s
        End Function

        Public Function Text(ByVal width As Integer) As String
            Return Raw(width).TrimEnd()
        End Function

        Public Function Number(ByVal width As Integer) As Integer
            Dim s As String = Raw(width).Trim()
            If s = "" Then Return 0
            Return Integer.Parse(s, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture)
        End Function

        Public Function DateField() As Date
            Dim s As String = Raw(8).Trim()
            If s = "" OrElse s = "00000000" Then Return NoDate
            Return Date.ParseExact(s, "yyyyMMdd", CultureInfo.InvariantCulture)
        End Function

        Public Function Amount() As Decimal
            Dim s As String = Raw(17).Trim()
            If s = "" Then Return 0D
            Return Decimal.Parse(s, NumberStyles.AllowLeadingSign Or NumberStyles.AllowDecimalPoint, CultureInfo.InvariantCulture)
        End Function
    End Class

    ''' <summary>District master record: the district's name and its account-class layout.</summary>
    Public Structure DISTRICT
        Implements TELTANORNetBase.IMasterfileRetriever

        Private Const Width As Integer = 260
        Private Const MaxFields As Integer = 10

        Public No As String
        Public YrNo As String
        Public Name As String
        Public AcctTitle As String
        Public AcctclassLen As Integer
        Public AcctPreset As String
        Public AcNoFields As Integer
        Public ObjectLoc As Integer
        Public AcFieldLen() As Integer
        Public AcFieldStart() As Integer
        Public AcFieldType() As String
        Public AcFieldDelim() As String
        Public AcFieldId() As String
        Public AcCountyControl() As Integer

        ''' <summary>A record read from text; Nothing or "" gives a blank record with its arrays in place.</summary>
        Public Sub New(ByVal record As String)
            Read(record)
        End Sub

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As DISTRICT
            Dim d As DISTRICT
            d.Read(record)
            Return d
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            No = r.Text(2)
            YrNo = r.Text(2)
            Name = r.Text(30)
            AcctTitle = r.Text(60)
            AcctclassLen = r.Number(2)
            AcctPreset = r.Text(50)
            AcNoFields = r.Number(2)
            ObjectLoc = r.Number(2)
            ReDim AcFieldLen(MaxFields - 1)
            ReDim AcFieldStart(MaxFields - 1)
            ReDim AcFieldType(MaxFields - 1)
            ReDim AcFieldDelim(MaxFields - 1)
            ReDim AcFieldId(MaxFields - 1)
            ReDim AcCountyControl(MaxFields - 1)
            For i As Integer = 0 To MaxFields - 1
                AcFieldLen(i) = r.Number(2)
                AcFieldStart(i) = r.Number(2)
                AcFieldType(i) = r.Text(1)
                AcFieldDelim(i) = r.Text(1)
                AcFieldId(i) = r.Text(4)
                AcCountyControl(i) = r.Number(1)
            Next
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(No, 2)
            w.Text(YrNo, 2)
            w.Text(Name, 30)
            w.Text(AcctTitle, 60)
            w.Number(AcctclassLen, 2)
            w.Text(AcctPreset, 50)
            w.Number(AcNoFields, 2)
            w.Number(ObjectLoc, 2)
            For i As Integer = 0 To MaxFields - 1
                If i < AcNoFields Then
                    w.Number(AcFieldLen(i), 2)
                    w.Number(AcFieldStart(i), 2)
                    w.Text(AcFieldType(i), 1)
                    w.Text(AcFieldDelim(i), 1)
                    w.Text(AcFieldId(i), 4)
                    w.Number(AcCountyControl(i), 1)
                Else
                    w.Text("", 11)
                End If
            Next
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>An expected receivable: AR (accrual) or XR (current year).</summary>
    Public Structure D_AR_EXPECTED

        Private Const Width As Integer = 229

        Public DiNo As String
        Public YrNo As String
        Public No As String
        Public Filler As String
        Public RefDist As String
        Public RefYear As String
        Public Kind As String
        Public DateStamp As Date
        Public Reference As String
        Public Acctclass As String
        Public Desc As String
        Public Amount As Decimal
        Public GlOb As String
        Public Vendor As String
        Public Po As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public MapAcctclass As String
        Public MapFlag As String

        ''' <summary>A record read from text; Nothing or "" gives a blank record.</summary>
        Public Sub New(ByVal record As String)
            Read(record)
        End Sub

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As D_AR_EXPECTED
            Dim x As D_AR_EXPECTED
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            DiNo = r.Text(2)
            YrNo = r.Text(2)
            No = r.Text(6)
            Filler = r.Text(2)
            RefDist = r.Text(2)
            RefYear = r.Text(2)
            Kind = r.Text(1)
            DateStamp = r.DateField()
            Reference = r.Text(6)
            Acctclass = r.Text(50)
            Desc = r.Text(30)
            Amount = r.Amount()
            GlOb = r.Text(8)
            Vendor = r.Text(10)
            Po = r.Text(8)
            AuditDate = r.DateField()
            AuditId = r.Text(8)
            AuditTime = r.Number(8)
            MapAcctclass = r.Text(50)
            MapFlag = r.Text(1)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(DiNo, 2)
            w.Text(YrNo, 2)
            w.Text(No, 6)
            w.Text(Filler, 2)
            w.Text(RefDist, 2)
            w.Text(RefYear, 2)
            w.Text(Kind, 1)
            w.DateField(DateStamp)
            w.Text(Reference, 6)
            w.Text(Acctclass, 50)
            w.Text(Desc, 30)
            w.Amount(Amount)
            w.Text(GlOb, 8)
            w.Text(Vendor, 10)
            w.Text(Po, 8)
            w.DateField(AuditDate)
            w.Text(AuditId, 8)
            w.Number(AuditTime, 8)
            w.Text(MapAcctclass, 50)
            w.Text(MapFlag, 1)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>A receipt against a current-year (XR) receivable.</summary>
    Public Structure D_AR_RECEIVED

        Private Const Width As Integer = 218

        Public DiNo As String
        Public YrNo As String
        Public No As String
        Public SeqNo As Integer
        Public RefDist As String
        Public RefYear As String
        Public Kind As String
        Public PostType As String
        Public Acctclass As String
        Public Desc As String
        Public DateStamp As Date
        Public DateEnt As Date
        Public UseXrGlObFlag As String
        Public GlOb As String
        Public DebitObjtFlag As String
        Public DebitObjt As String
        Public Amount As Decimal
        Public ReconAmount As Decimal
        Public ReconOb As String
        Public Deposit As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Filler As String
        ''' <summary>Not part of the record text; the program only copies it.</summary>
        Public Tag As Object

        ''' <summary>A record read from text; Nothing or "" gives a blank record.</summary>
        Public Sub New(ByVal record As String)
            Read(record)
        End Sub

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As D_AR_RECEIVED
            Dim x As D_AR_RECEIVED
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            DiNo = r.Text(2)
            YrNo = r.Text(2)
            No = r.Text(6)
            SeqNo = r.Number(4)
            RefDist = r.Text(2)
            RefYear = r.Text(2)
            Kind = r.Text(1)
            PostType = r.Text(1)
            Acctclass = r.Text(50)
            Desc = r.Text(30)
            DateStamp = r.DateField()
            DateEnt = r.DateField()
            UseXrGlObFlag = r.Text(1)
            GlOb = r.Text(8)
            DebitObjtFlag = r.Text(1)
            DebitObjt = r.Text(8)
            Amount = r.Amount()
            ReconAmount = r.Amount()
            ReconOb = r.Text(8)
            Deposit = r.Text(6)
            AuditDate = r.DateField()
            AuditId = r.Text(8)
            AuditTime = r.Number(8)
            Filler = r.Text(12)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(DiNo, 2)
            w.Text(YrNo, 2)
            w.Text(No, 6)
            w.Number(SeqNo, 4)
            w.Text(RefDist, 2)
            w.Text(RefYear, 2)
            w.Text(Kind, 1)
            w.Text(PostType, 1)
            w.Text(Acctclass, 50)
            w.Text(Desc, 30)
            w.DateField(DateStamp)
            w.DateField(DateEnt)
            w.Text(UseXrGlObFlag, 1)
            w.Text(GlOb, 8)
            w.Text(DebitObjtFlag, 1)
            w.Text(DebitObjt, 8)
            w.Amount(Amount)
            w.Amount(ReconAmount)
            w.Text(ReconOb, 8)
            w.Text(Deposit, 6)
            w.DateField(AuditDate)
            w.Text(AuditId, 8)
            w.Number(AuditTime, 8)
            w.Text(Filler, 12)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>A receipt against an accrual (AR) receivable; same fields and layout as D_AR_RECEIVED.</summary>
    Public Structure AR_RECEIVED

        Private Const Width As Integer = 218

        Public DiNo As String
        Public YrNo As String
        Public No As String
        Public SeqNo As Integer
        Public RefDist As String
        Public RefYear As String
        Public Kind As String
        Public PostType As String
        Public Acctclass As String
        Public Desc As String
        Public DateStamp As Date
        Public DateEnt As Date
        Public UseXrGlObFlag As String
        Public GlOb As String
        Public DebitObjtFlag As String
        Public DebitObjt As String
        Public Amount As Decimal
        Public ReconAmount As Decimal
        Public ReconOb As String
        Public Deposit As String
        Public AuditDate As Date
        Public AuditId As String
        Public AuditTime As Integer
        Public Filler As String
        ''' <summary>Not part of the record text; the program only copies it.</summary>
        Public Tag As Object

        ''' <summary>A record read from text; Nothing or "" gives a blank record.</summary>
        Public Sub New(ByVal record As String)
            Read(record)
        End Sub

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As AR_RECEIVED
            Dim x As AR_RECEIVED
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            DiNo = r.Text(2)
            YrNo = r.Text(2)
            No = r.Text(6)
            SeqNo = r.Number(4)
            RefDist = r.Text(2)
            RefYear = r.Text(2)
            Kind = r.Text(1)
            PostType = r.Text(1)
            Acctclass = r.Text(50)
            Desc = r.Text(30)
            DateStamp = r.DateField()
            DateEnt = r.DateField()
            UseXrGlObFlag = r.Text(1)
            GlOb = r.Text(8)
            DebitObjtFlag = r.Text(1)
            DebitObjt = r.Text(8)
            Amount = r.Amount()
            ReconAmount = r.Amount()
            ReconOb = r.Text(8)
            Deposit = r.Text(6)
            AuditDate = r.DateField()
            AuditId = r.Text(8)
            AuditTime = r.Number(8)
            Filler = r.Text(12)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(DiNo, 2)
            w.Text(YrNo, 2)
            w.Text(No, 6)
            w.Number(SeqNo, 4)
            w.Text(RefDist, 2)
            w.Text(RefYear, 2)
            w.Text(Kind, 1)
            w.Text(PostType, 1)
            w.Text(Acctclass, 50)
            w.Text(Desc, 30)
            w.DateField(DateStamp)
            w.DateField(DateEnt)
            w.Text(UseXrGlObFlag, 1)
            w.Text(GlOb, 8)
            w.Text(DebitObjtFlag, 1)
            w.Text(DebitObjt, 8)
            w.Amount(Amount)
            w.Amount(ReconAmount)
            w.Text(ReconOb, 8)
            w.Text(Deposit, 6)
            w.DateField(AuditDate)
            w.Text(AuditId, 8)
            w.Number(AuditTime, 8)
            w.Text(Filler, 12)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>An auto-numbering counter.</summary>
    Public Structure ODOMETER

        Private Const Width As Integer = 12

        Public Key As String
        Public NextNo As Integer

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As ODOMETER
            Dim x As ODOMETER
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            Key = r.Text(6)
            NextNo = r.Number(6)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(Key, 6)
            w.Number(NextNo, 6)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>The CSSF option record: the default receivable objects.</summary>
    Public Structure CSSF_OPTION
        Implements TELTANORNetBase.IMasterfileRetriever

        Private Const Width As Integer = 18

        Public Key As String
        Public ArPost As String
        Public ArSetup As String

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As CSSF_OPTION
            Dim x As CSSF_OPTION
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            Key = r.Text(2)
            ArPost = r.Text(8)
            ArSetup = r.Text(8)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(Key, 2)
            w.Text(ArPost, 8)
            w.Text(ArSetup, 8)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>The name of an account-class segment.</summary>
    Public Structure M_FIELD_MASTER
        Implements TELTANORNetBase.IMasterfileRetriever

        Private Const Width As Integer = 34

        Public FieldId As String
        Public FieldName As String

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As M_FIELD_MASTER
            Dim x As M_FIELD_MASTER
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            FieldId = r.Text(4)
            FieldName = r.Text(30)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(FieldId, 4)
            w.Text(FieldName, 30)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>The definition of an object code: its kind and description.</summary>
    Public Structure CA_FIELD_DEF

        Private Const Width As Integer = 46

        Public DiNo As String
        Public FieldLoc As String
        Public YrNo As String
        Public FieldValue As String
        Public GlType As String
        Public Name As String

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As CA_FIELD_DEF
            Dim x As CA_FIELD_DEF
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            DiNo = r.Text(2)
            FieldLoc = r.Text(2)
            YrNo = r.Text(2)
            FieldValue = r.Text(8)
            GlType = r.Text(2)
            Name = r.Text(30)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(DiNo, 2)
            w.Text(FieldLoc, 2)
            w.Text(YrNo, 2)
            w.Text(FieldValue, 8)
            w.Text(GlType, 2)
            w.Text(Name, 30)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>A district's option text for one program.</summary>
    Public Structure PROGRAM_OPTION
        Implements TELTANORNetBase.IMasterfileRetriever

        Private Const Width As Integer = 48

        Public DiNo As String
        Public PgName As String
        Public Data As String

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As PROGRAM_OPTION
            Dim x As PROGRAM_OPTION
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            DiNo = r.Text(2)
            PgName = r.Text(6)
            Data = r.Text(40)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(DiNo, 2)
            w.Text(PgName, 6)
            w.Text(Data, 40)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>A general-ledger control object entry, as GLMT04 keeps them.</summary>
    Public Structure M_CONTROL_OBJS

        Private Const Width As Integer = 18

        Public GlobjDiNo As String
        Public GlobjYrNo As String
        Public GlobjKey As String
        Public GlobjType As String

        ''' <summary>A record read from text; Nothing or "" gives a blank record.</summary>
        Public Sub New(ByVal record As String)
            Read(record)
        End Sub

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As M_CONTROL_OBJS
            Dim x As M_CONTROL_OBJS
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            GlobjDiNo = r.Text(2)
            GlobjYrNo = r.Text(2)
            GlobjKey = r.Text(8)
            GlobjType = r.Text(6)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(GlobjDiNo, 2)
            w.Text(GlobjYrNo, 2)
            w.Text(GlobjKey, 8)
            w.Text(GlobjType, 6)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>The search for GLMT04.GetGLMT04: district and year.</summary>
    Public Class GLMT04SearchParms
        Public Di As String
        Public Yr As String
    End Class

    ''' <summary>The control objects of a district and year, filled from the server's command 13/01 replies.</summary>
    Public Class GLMT04
        Private ReadOnly _records As New List(Of M_CONTROL_OBJS)
        Private _serverDataType As String = ""

        ''' <summary>Empties the collection (the reply's first status).</summary>
        Public Sub Initialize()
            _records.Clear()
        End Sub

        ''' <summary>Adds one M_CONTROL_OBJS record from its text.</summary>
        Public Sub AddRec(ByVal record As String)
            Dim x As M_CONTROL_OBJS
            _records.Add(x.FromString(record, _serverDataType))
        End Sub

        ''' <summary>The entry with these keys (blanks ignored at the ends), or an empty record whose keys are Nothing.</summary>
        Public Function GetRecByKey(ByVal di As String, ByVal yr As String, ByVal key As String, ByVal type As String) As M_CONTROL_OBJS
            For Each x As M_CONTROL_OBJS In _records
                If x.GlobjDiNo = Trim(di) AndAlso x.GlobjYrNo = Trim(yr) AndAlso x.GlobjKey = Trim(key) AndAlso x.GlobjType = Trim(type) Then
                    Return x
                End If
            Next
            Return New M_CONTROL_OBJS
        End Function

        ''' <summary>Asks the server for the control objects; its replies reach the program's command 13 handler, which fills this collection.</summary>
        Public Sub GetGLMT04(ByVal proxy As TELTANORNetBase.TELTANORSocketProxy, ByVal parms As GLMT04SearchParms)
            _serverDataType = proxy.ServerDataType
            proxy.SendCommand(New ConstantsAndStructures.TELTANORDataStructures.ServerCommandInfo(proxy.TaskInfo, "13", "01", "00", "N", parms.Di & parms.Yr))
        End Sub
    End Class

    ''' <summary>A balance posting sent with command 29/01.</summary>
    Public Structure BALANCE_POST

        Private Const Width As Integer = 81

        Public DiNo As String
        Public Acctclass As String
        Public ExpAmount As Decimal
        Public RefNo As String
        Public RefType As String
        Public TransType As String

        ''' <summary>A record read from text; Nothing or "" gives a blank record.</summary>
        Public Sub New(ByVal record As String)
            Read(record)
        End Sub

        Public Function FromString(ByVal record As String, ByVal ServerDataType As String) As BALANCE_POST
            Dim x As BALANCE_POST
            x.Read(record)
            Return x
        End Function

        ''' <summary>Sets the fields from the record text.</summary>
        Private Sub Read(ByVal record As String)
            Dim r As New RecordReader(record, Width)
            DiNo = r.Text(2)
            Acctclass = r.Text(50)
            ExpAmount = r.Amount()
            RefNo = r.Text(8)
            RefType = r.Text(2)
            TransType = r.Text(2)
        End Sub

        Public Function AsString(ByVal ServerDataType As String) As String
            Dim w As New RecordWriter
            w.Text(DiNo, 2)
            w.Text(Acctclass, 50)
            w.Amount(ExpAmount)
            w.Text(RefNo, 8)
            w.Text(RefType, 2)
            w.Text(TransType, 2)
            Return w.ToString()
        End Function
    End Structure

    ''' <summary>A user's rights on one program (the 70-character USERSEC record).</summary>
    Public Class USERSEC
        Private Const Width As Integer = 70

        Private _record As String = ""

        Public access_flag As String = ""
        Public add_flag As String = ""
        Public change_flag As String = ""
        Public delete_flag As String = ""
        Public inspect_flag As String = ""
        Public ar_post As String = ""

        ''' <summary>Keeps the record, padded to 70 characters, and sets the fields from it.</summary>
        Public Sub LoadUserSec(ByVal record As String)
            _record = If(record, "").PadRight(Width)
            access_flag = _record.Substring(6, 1)
            add_flag = _record.Substring(7, 1)
            change_flag = _record.Substring(8, 1)
            delete_flag = _record.Substring(9, 1)
            inspect_flag = _record.Substring(10, 1)
            ar_post = _record.Substring(11, 8)
        End Sub

        Public Overrides Function ToString() As String
            Return _record
        End Function
    End Class

End Namespace
