''' <summary>
''' Tests login against the test server. A rejected password shows the server's reason and keeps the
''' window open. A right password fills the login globals and shows MainFrm. An unreachable address
''' gives the connection message.
''' </summary>
Public Class LoginTests
    Inherits GuiTest

    <Fact>
    Public Sub WrongPasswordShowsTheServersReasonAndStaysOnLogin()
        ' Clearing this first lets the end of the test prove that the failed login left it unset.
        g_Login_EmpId = ""
        Dim f As login = StartLogin()
        Using boxes As New MessageBoxes
            LogIn(f, "销售部", "张三", "wrong")
            ' The message box is modal, so MessageBoxes closes it from its timer and keeps its
            ' text for the checks.
            Assert.True(WaitFor(Function() boxes.Count > 0))
            Assert.Equal("密码不正确", boxes(0))
        End Using
        Assert.True(f.Visible)
        Assert.Equal("", g_Login_EmpId)
        Assert.False(Forms.MainFrm.Visible)
    End Sub

    <Fact>
    Public Sub RightPasswordSetsTheLoginValuesAndOpensMainFrm()
        Dim f As login = StartLogin()
        Assert.Equal("测试公司", f.LabelCompany.Text)
        LogIn(f, "销售部", "李四", "abc123")
        Dim main As MainFrm = Forms.MainFrm
        Assert.True(WaitFor(Function() main.Visible))
        Assert.False(f.Visible)
        Assert.Equal({"0102", "李四", "01", "销售部", "abc123", "20002", "测试公司"},
                     {g_Login_EmpId, g_Login_EmpNm, g_Login_DeptId, g_Login_DeptNm, g_Login_Pass, g_CompanyId, g_CompanyName})
        ' A 32-character session id matches a Guid formatted with "N".
        Assert.Equal(32, g_Login_SessionId.Length)
        ' The expected 6 comes through CInt from the Timeout line of the server's reply.
        Assert.Equal(6, g_Timeout)
        Assert.True(g_bEtm)
        Assert.StartsWith("测试公司       用户：[销售部]李四       登录时间：", main.StatusLabelInfo.Text)
        Assert.True(main.MenuItemETM.Visible)
        Assert.False(main.MenuItem521.Visible)
        Assert.StartsWith("http://localhost:" & PORT & "/ecs/EcsIndex.action?MenuFlg=1&", g_IndexUrl.ToString())
    End Sub

    <Fact>
    Public Sub LoginWithoutTheServerSaysItCannotBeReached()
        Dim f As login = StartLogin()
        ' This is set after the lists have loaded, so only the login post goes to port 1, where
        ' nothing answers.
        ECS_BASE_URL = "http://localhost:1/ecs/"
        Using boxes As New MessageBoxes
            LogIn(f, "销售部", "张三", "123456")
            Assert.True(WaitFor(Function() boxes.Count > 0))
            Assert.Equal("无法连接服务器，请检查服务器地址。", boxes(0))
        End Using
        Assert.True(f.Visible)
        Assert.False(Forms.MainFrm.Visible)
    End Sub
End Class
