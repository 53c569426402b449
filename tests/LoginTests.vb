Public Class LoginTests
    <Fact>
    Public Sub AdministratorReachesMainWindowWithCompanies()
        Dim main = Login()
        Assert.True(main IsNot Nothing, String.Join(" | ", Messages))
        Run(Sub()
                Assert.True(main.公司名稱_cb.Items.Count >= 2)
                Assert.True(main.維修單申請_bt.Enabled)
            End Sub)
    End Sub
End Class
