Imports Xunit

''' <summary>Job 1 (start) and the main window's jobs, through the program as EntryPoint starts it.</summary>
Public Class MainWindowTests

    <Fact>
    Public Sub Start_SignsOnLoadsMasterFilesAndOpensTheMainWindow()
        Dim main As frmMain = App.Main
        Assert.Equal("ARCLERK", OnUi(Function() TELTANORSystem.TELTANORNetBase.TELTANORClass.UserName))
        Assert.True(dctDistrict.ContainsKey("0526"))
        Assert.Equal("User: ARCLERK", OnUi(Function() main.tslUserSec.Text))
        Assert.Equal("Yr: 26 Dist: 05 Site: 01", OnUi(Function() main.tslInfo.Text))
        Assert.Equal(New Date(2026, 7, 1), AppDateCurFY.fy_date_beg)
        Assert.Equal("0101", COCASH)
        Assert.Equal("Inspect", OnUi(Function() main.tspOption.Text))
    End Sub

End Class
