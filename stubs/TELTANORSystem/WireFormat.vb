' Stand-in for the maker's client framework: the wire format between this stand-in library and the
' stand-in server (stubs/TELTANORServer). It is this project's own, not the maker's.
'
' One TCP connection per client. A message is a list of strings, written with System.IO.BinaryWriter:
' an Int32 count, then each string with BinaryWriter.Write(String) (its length, then UTF-8), so a
' strInfo may hold any characters. Element 0 names the channel; the rest by channel:
'
' Application server (the header fields of ServerCommandInfo and MessageHeaderNET):
'   client: APP, Task_App, Task_Module, Task_Task, Cmd, Option, Parm, Flag, NumberOfRecords, RecordSize, Data
'   server: APP, Task_App, Task_Module, Task_Task, Cmd, Option, Status, Parm2_1, Num_Recs, Rec_Size, Info
'   The server also starts APP messages itself (command 01 status 01: reload the master files).
' Sign-on (answered at once; the client waits for it):
'   client: SIGNON, SessionID
'   server: SIGNON, "OK" or "BAD", UserName, DiNo, YrNo, Site, DiName, CSSFDiNo, WriteAccess Y/N, ServerDataType
' XDS (settings, master files, security):
'   client: XDS, GETSETTINGS, User, App, Module, Section  ->  server: XDS, SETTINGS, then Section, Key, Value for each
'   client: XDS, UPDATESETTINGS, User, App, Module, then Section, Key, Value for each  ->  server: XDS, SETTINGSUPDATED
'   client: XDS, CLEARSETTINGS, User, App, Module  ->  server: XDS, SETTINGSUPDATED
'   client: XDS, GETMF, then each master file name (e.g. GLDSYS.DISTRICT)
'       ->  server: XDS, MF, Name, then each record (the GLDSYS record's AsString("MPE")), once per file;
'           then XDS, MFDONE
'   client: XDS, SECURITY, App, Module  ->  server: XDS, SECURITY, then Program, Enabled Y/N, Access flag for each
'   client: XDS, USERSEC, Program  ->  server: XDS, USERSEC, Program, Record (the user's USERSEC record, "" if none)
'   client: XDS, LOOKUP, DATAName, DiNo, YrNo  ->  server: XDS, LOOKUP, then Account, Title for each
' Control centre (started by the server):
'   server: CTL, TERMINATE, Reason
Imports System.IO

Namespace TELTANORSystem.TELTANORNetBase

    Public NotInheritable Class WireFormat

        Private Sub New()
        End Sub

        Public Shared Sub WriteMessage(ByVal stream As Stream, ByVal ParamArray parts() As String)
            Dim buffer As New MemoryStream
            Dim writer As New BinaryWriter(buffer, Text.Encoding.UTF8)
            writer.Write(parts.Length)
            For Each part As String In parts
                writer.Write(If(part, ""))
            Next
            writer.Flush()
            SyncLock stream
                buffer.WriteTo(stream)
                stream.Flush()
            End SyncLock
        End Sub

        ''' <summary>The next message, or Nothing when the other side has closed the connection.</summary>
        Public Shared Function ReadMessage(ByVal stream As Stream) As String()
            Dim reader As New BinaryReader(stream, Text.Encoding.UTF8)
            Try
                Dim count As Integer = reader.ReadInt32()
                Dim parts(count - 1) As String
                For i As Integer = 0 To count - 1
                    parts(i) = reader.ReadString()
                Next
                Return parts
            Catch ex As EndOfStreamException
                Return Nothing
            Catch ex As IOException
                Return Nothing
            Catch ex As ObjectDisposedException
                Return Nothing
            End Try
        End Function

    End Class

End Namespace
