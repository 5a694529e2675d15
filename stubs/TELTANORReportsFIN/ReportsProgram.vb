' Stand-in for the maker's report program (TELTANORControlCenter\TELTANORReportsFIN.exe), a report
' renderer that is not rebuilt. It takes the criteria the program passes ("SERVER=..., PORT=...,
' SID=..., input-file=ARS100, ...") and writes them, one per line, into a report file in its own
' folder named after the input file (e.g. ARS100.txt).
Imports System.IO

Module ReportsProgram

    Sub Main(ByVal args() As String)
        Dim criteria As New List(Of String)
        Dim inputFile As String = "REPORT"
        For Each pair As String In String.Join(" ", args).Split(","c)
            If pair.Trim() = "" Then Continue For
            criteria.Add(pair.Trim())
            If pair.Trim().StartsWith("input-file=", StringComparison.OrdinalIgnoreCase) Then
                inputFile = pair.Trim().Substring("input-file=".Length)
            End If
        Next
        File.WriteAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, inputFile & ".txt"), criteria)
    End Sub

End Module
