Imports System.IO
Imports Xunit

''' <summary>Report starts the report program with the criteria of the selected tab.</summary>
Public Class ReportTests

    ''' <summary>
    ''' Every test starts with no dialog left open from an earlier test, because a message box still
    ''' showing would swallow the clicks and text below.
    ''' </summary>
    Public Sub New()
        CloseDialogs()
    End Sub

    ''' <summary>
    ''' Builds the path of the criteria file that the report program reads: a fixed subfolder under
    ''' the executable folder, named after the input file plus ".txt".
    ''' </summary>
    Private Shared Function ReportFile(ByVal inputFile As String) As String
        Return Path.Combine(TELTANORSystem.TELTANORNetBase.TELTANORGlobal.TELTANORPathEXE, "TELTANORControlCenter", inputFile & ".txt")
    End Function

    <Fact>
    Public Sub Report_StartsTheReportProgramWithTheCriteriaOfEachTab()
        Dim main As frmMain = App.Main
        ' Tab 0 goes with input file ARS100 and the ARS010 controls, and tab 1 with ARS200 and the
        ' ARS020 controls; both get the same criteria so one expected list serves each.
        For Each tab As Integer In {0, 1}
            Dim inputFile As String = If(tab = 0, "ARS100", "ARS200")
            ' The old file is deleted first so the wait below can only be satisfied by a file that
            ' this click wrote.
            File.Delete(ReportFile(inputFile))
            ' Controls are set on the UI thread because WinForms controls must be used from the
            ' thread that created them.
            OnUi(Sub()
                     main.SSTMain.SelectedIndex = tab
                     Dim fromRec As TextBox = If(tab = 0, main.ARS010qtxtFromRecNum, main.ARS020qtxtFromRecNum)
                     Dim toRec As TextBox = If(tab = 0, main.ARS010qtxtToRecNum, main.ARS020qtxtToRecNum)
                     fromRec.Text = "000101"
                     toRec.Text = "000103"
                     Dim fromDate = If(tab = 0, main.ARS010qdteFromDate, main.ARS020qdteFromDate)
                     Dim toDate = If(tab = 0, main.ARS010qdteToDate, main.ARS020qdteToDate)
                     fromDate.Value = New Date(2026, 9, 1)
                     toDate.Value = New Date(2026, 10, 31)
                 End Sub)
            ClickTool(main.tsbReport)
            ' Waits for twelve lines, not just for the file to exist, because a file read while
            ' still being written could come back partial.
            WaitUntil(Function() File.Exists(ReportFile(inputFile)) AndAlso File.ReadAllLines(ReportFile(inputFile)).Length >= 12)
            Dim lines As String() = File.ReadAllLines(ReportFile(inputFile))
            ' Record numbers pass through as typed, the empty reference fields give empty values,
            ' and the date pickers appear as yyyyMMdd.
            Assert.Equal({"SERVER=127.0.0.1", "PORT=" & App.Server.Port, "SID=DEBUG", "input-file=" & inputFile, "source=server", "group=jobgld",
                          "fromrec=000101", "torec=000103", "fromref=", "toref=", "fromdate=20260901", "todate=20261031"}, lines)
        Next
        ' Puts the first tab back so later tests find the window as they expect.
        OnUi(Sub() main.SSTMain.SelectedIndex = 0)
    End Sub

    <Fact>
    Public Sub Report_WithTheFromDateAfterTheToDate_SaysSoAndStartsNothing()
        Dim main As frmMain = App.Main
        File.Delete(ReportFile("ARS100"))
        OnUi(Sub()
                 main.SSTMain.SelectedIndex = 0
                 main.ARS010qdteFromDate.Value = New Date(2026, 11, 1)
                 main.ARS010qdteToDate.Value = New Date(2026, 10, 1)
             End Sub)
        ClickTool(main.tsbReport)
        Assert.Equal("From Date cannot be greater than To Date", AnswerMessage())
        ' The pause gives a report that was wrongly started time to write its file, so the check
        ' that none exists means something.
        Threading.Thread.Sleep(1000)
        Assert.False(File.Exists(ReportFile("ARS100")))
    End Sub

End Class
