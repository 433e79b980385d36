''' <summary>
''' Tests the message popup that MainFrm's login starts. Messages appear one at a time, Next steps
''' through them, and Close marks them read on the server. Nothing shows while there are no messages
''' or no server, and the popup still appears once the server answers again.
''' </summary>
Public Class MessageTests
    Inherits GuiTest

    ''' <summary>Logs in and lets MessageFrm ask the server every second instead of every minute.</summary>
    Private Function LogInWithFastMessages(ByVal empNm As String, ByVal password As String) As MessageFrm
        LogIn(StartLogin(), "财务部", empNm, password)
        Dim f As MessageFrm = Forms.MessageFrm
        ' The interval drops from a minute to 100 ms so each poll comes within the WaitFor limits.
        f.Timer1.Interval = 100
        Return f
    End Function

    <Fact>
    Public Sub MessagesPopUpOneAfterAnotherAndCloseMarksThemRead()
        Dim f As MessageFrm = LogInWithFastMessages("赵六", "zl")
        ' The width check waits until the popup has reached its full size, not just become
        ' visible.
        Assert.True(WaitFor(Function() f.Visible AndAlso f.Width > 100))
        Assert.Equal("标题一", f.TxtTitle.Text)
        Assert.Equal("内容一", f.TxtContent.Text)
        Assert.True(f.ButtonNext.Visible)
        ' The popup sits 2 pixels in from the right and bottom of the working area.
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Right - 2, f.Right)
        Assert.Equal(Screen.PrimaryScreen.WorkingArea.Bottom - 2, f.Bottom)
        Assert.InRange(f.ButtonClose.Bottom, 0, f.ClientSize.Height)
        f.ButtonNext.PerformClick()
        Assert.Equal("标题二", f.TxtTitle.Text)
        Assert.True(f.ButtonNext.Visible)
        f.ButtonNext.PerformClick()
        Assert.Equal("标题三", f.TxtTitle.Text)
        ' Next is hidden on the last message.
        Assert.False(f.ButtonNext.Visible)
        f.ButtonClose.PerformClick()
        Assert.False(f.Visible)
        ' After Close, the server has no unread message for this employee, so it answers with an
        ' empty reply.
        Assert.Equal("", GetPageInfo(ECS_BASE_URL & GET_MESSAGE_URL & "?id=0202"))
    End Sub

    <Fact>
    Public Sub NothingShowsWithoutAMessageOrAServer()
        Dim f As MessageFrm = LogInWithFastMessages("王五", "pass")
        Assert.False(WaitFor(Function() f.Width > 100, 1500))
        ' Each log-in gets fresh default forms after CloseAll.
        CloseAll()

        f = LogInWithFastMessages("孙七", "sq")
        Dim url As String = ECS_BASE_URL
        ' While polls fail nothing shows; the message still appears after the address is restored,
        ' so a failed poll doesn't stop polling.
        ECS_BASE_URL = "http://localhost:1/ecs/"
        Assert.False(WaitFor(Function() f.Width > 100, 1500))
        ECS_BASE_URL = url
        Assert.True(WaitFor(Function() f.Visible AndAlso f.Width > 100))
        Assert.Equal("只有一条", f.TxtTitle.Text)
        Assert.False(f.ButtonNext.Visible)
    End Sub
End Class
