Imports System.Media

''' <summary>
''' Shows a pop-up notice in the bottom-right corner of the screen with messages polled from the
''' server. The form starts as a 1×1 window, and Timer1 fetches one message at a time. Each message
''' is sent as four fields separated by "-_-". Polling pauses while a message is on screen. Both
''' buttons hide the form and report the message as handled; Next also fetches the following message
''' at once.
''' </summary>
Public Class MessageFrm

    Private MsgId As String = ""

    Private TimeCnt As Long = 0

    Private FullSize As Size

    Private Sub MessageFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Control.CheckForIllegalCrossThreadCalls = False
        ' The full designed size must be saved before shrinking, because _showFrm grows the form
        ' back toward it.
        FullSize = Me.Size
        ' A 1×1 form stays visible but is narrower than 100, so the guard in Timer1_Tick still
        ' allows polling.
        Me.Size = New Size(1, 1)
        Timer1.Start()
    End Sub

    Private Sub ButtonNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonNext.Click
        Me.Visible = False
        GetPageInfo(ECS_BASE_URL + UPDATE_MESSAGE_URL + "?msgId=" + MsgId + "&uptKbn=1")
        Timer1_Tick(Nothing, Nothing)
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click, PicClose.Click
        Me.Visible = False
        GetPageInfo(ECS_BASE_URL + UPDATE_MESSAGE_URL + "?empId=" + g_Login_EmpId + "&uptKbn=1")
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If Not sender Is Nothing Then
            TimeCnt = TimeCnt + 1
            ' Only timer ticks, with a non-null sender, are counted. They poll on counts 1, 11, 21
            ' and so on. Direct calls pass Nothing and poll at once.
            If TimeCnt Mod 10 <> 1 Then
                '每1分获取一次消息
                Exit Sub
            End If
        End If

        ' A visible form wider than 100 means a message is being shown, so it is not replaced
        ' until the user hides it.
        If (Me.Visible = True) And (Me.Width > 100) Then
            Exit Sub
        End If

        Dim getMsgStr As String = GetPageInfo(ECS_BASE_URL + GET_MESSAGE_URL + "?id=" + g_Login_EmpId)
        If getMsgStr = FATAL_ERROR Or getMsgStr = "" Then
            ' 如果获取消息失败
        Else
            Dim rtn() As String = Split(getMsgStr, "-_-")
            ' Replies that do not split into exactly four fields (id, title, content, next flag)
            ' are ignored.
            If rtn.Length = 4 Then
                MsgId = rtn(0).Trim()
                TxtTitle.Text = rtn(1)
                TxtContent.Text = rtn(2)
                If "1" = rtn(3) Then
                    ButtonNext.Visible = True
                Else
                    ButtonNext.Visible = False
                End If
                _showFrm()
            End If
        End If
    End Sub

    Private Sub _showFrm()
        SystemSounds.Asterisk.Play()
        Me.Visible = True
        Dim tmpHeight As Integer = 10
        While (tmpHeight <= 110)
            ' tmpHeight runs 10, 20 … 110, which is 11 steps. With a full height of 220 the
            ' heights are 20, 40 … 220.
            Me.Size = New Size(FullSize.Width, tmpHeight * FullSize.Height / 110)
            Application.DoEvents()
            ' The form is moved after each resize so that its bottom-right corner stays 2 px
            ' inside the screen's working area.
            Me.Location = New Point(My.Computer.Screen.WorkingArea.Width - Me.Width - 2, My.Computer.Screen.WorkingArea.Height - Me.Height - 2)
            Application.DoEvents()
            tmpHeight = tmpHeight + 10
        End While
        ButtonClose.Focus()
    End Sub
End Class
