''' <summary>
''' Runs the session-timeout path at high speed. The test expects a five-minute warning, then a
''' final notice, then a SysExit post carrying the user's ids, local IP and PC name, and then
''' MainFrm hidden.
''' </summary>
Public Class TimeoutTests
    Inherits GuiTest

    <Fact>
    Public Sub WarnsFiveMinutesAheadThenPostsSysExitAndEnds()
        LogIn(StartLogin(), "财务部", "王五", "pass")
        Dim main As MainFrm = Forms.MainFrm
        Dim serverOut As New StringWriter
        Dim stdout As TextWriter = Console.Out
        ' The test server logs through Console, so redirecting it captures the session-ended line.
        Console.SetOut(serverOut)
        Try
            Using boxes As New MessageBoxes
                ' A 50 ms tick makes the configured Timeout run out within WaitFor's limit.
                main.Timer1.Interval = 50
                Assert.True(WaitFor(Function() Not main.Visible))
                Assert.Equal({"系统还剩５分钟即将关闭，请尽快保存好您的数据！", "系统即将关闭！按下【确定】按钮后将自动退出。"}, boxes)
            End Using
        Finally
            Console.SetOut(stdout)
        End Try
        Assert.Contains("session ended: EmpId=0201 DeptId=02 LocalIp=" & GetLocalIp() & " PcNm=" & GetPcNm(), serverOut.ToString())
    End Sub
End Class
