''' <summary>
''' Runs the login window. On load it reads the server address and the encrypted company key from
''' the SYS settings and builds the base URLs. It then fills the company label, the department list
''' and, for the selected department, the employee list, all from name=value replies. Login posts
''' the chosen ids and the password. A connection failure or an error-headed reply shows a message
''' and leaves the window open, while success copies the reply into the login globals and swaps to
''' MainFrm. _setBaseUrl must run before _loadLists each time, because every list URL is built from
''' ECS_BASE_URL.
''' </summary>
Public Class login

    Private Sub login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SYS_IP = GetEcsSetting("SYS", "SYS_IP", "localhost")
        ' The default is the port already held, so a port set before load survives when none is
        ' saved.
        SYS_PORT = GetEcsSetting("SYS", "SYS_PORT", SYS_PORT)
        g_CompanyKey = MyDesCompany.Decrypt(GetEcsSetting("SYS", "COMP_KEY", ""))
        _setBaseUrl()
        _loadLists()
    End Sub

    Private Sub _setBaseUrl()
        BASE_URL = "http://" & SYS_IP & ":" & SYS_PORT & "/"
        ETM_BASE_URL = BASE_URL & "etm/"
        ECS_BASE_URL = BASE_URL & "ecs/"
        EAS_BASE_URL = BASE_URL & "eas/"
    End Sub

    ''' <summary>
    ''' 服务器的回复：每行一个 name=value
    ''' </summary>
    Private Function _pairs(ByVal reply As String) As Dictionary(Of String, String)
        Dim pairs As New Dictionary(Of String, String)
        For Each line As String In Split(reply, vbLf)
            ' The reply is split on LF only. Lines without a name are skipped, and a name that
            ' repeats keeps its last value.
            If getNameByString(line) <> "" Then pairs(getNameByString(line)) = getValByString(line)
        Next
        Return pairs
    End Function

    Private Sub _fill(ByVal combo As ComboBox, ByVal reply As String)
        combo.Items.Clear()
        For Each pair As KeyValuePair(Of String, String) In _pairs(reply)
            ' Items are KeyValuePairs, so SelectedItem.Key later gives the id. Setting index 0 on
            ' ComboDept raises SelectedIndexChanged, which loads that department's employees.
            combo.Items.Add(pair)
        Next
        If combo.Items.Count > 0 Then combo.SelectedIndex = 0
    End Sub

    Private Sub _loadLists()
        Dim comp As Dictionary(Of String, String) = _pairs(GetPageInfo(ECS_BASE_URL & GET_LICENSE_COMP_URL))
        If comp.ContainsKey("CompanyId") Then g_CompanyId = comp("CompanyId")
        If comp.ContainsKey("CompanyName") Then g_CompanyName = comp("CompanyName")
        LabelCompany.Text = g_CompanyName
        ' Employees are cleared first, so an empty department reply, which selects nothing and
        ' raises no change, leaves no stale names.
        ComboEmp.Items.Clear()
        _fill(ComboDept, GetPageInfo(ECS_BASE_URL & GET_DEPT_URL))
    End Sub

    Private Sub ComboDept_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboDept.SelectedIndexChanged
        _fill(ComboEmp, GetPageInfo(ECS_BASE_URL & GET_EMP_URL & ComboDept.SelectedItem.Key))
    End Sub

    Private Sub ButtonSetIp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSetIp.Click
        SetIpFrm.TextIP.Text = SYS_IP
        SetIpFrm.TextPORT.Text = SYS_PORT
        If SetIpFrm.ShowDialog() = Windows.Forms.DialogResult.OK Then
            SYS_IP = SetIpFrm.TextIP.Text
            SYS_PORT = SetIpFrm.TextPORT.Text
            WriteEcsSetting("SYS", "SYS_IP", SYS_IP)
            WriteEcsSetting("SYS", "SYS_PORT", SYS_PORT)
            _setBaseUrl()
            _loadLists()
        End If
    End Sub

    Private Sub ButtonLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLogin.Click
        If ComboEmp.SelectedItem Is Nothing Then
            MessageBox.Show("请选择员工。", "登录")
            Return
        End If
        Dim deptId As String = ComboDept.SelectedItem.Key
        Dim empId As String = ComboEmp.SelectedItem.Key
        Dim ret As String = PostPageInfo(ECS_BASE_URL & LOGIN_URL & "?DeptId=" & Uri.EscapeDataString(deptId) _
                                         & "&EmpId=" & Uri.EscapeDataString(empId) & "&Password=" & Uri.EscapeDataString(TextPass.Text))
        If ret = FATAL_ERROR Then
            MessageBox.Show("无法连接服务器，请检查服务器地址。", "登录")
            Return
        End If
        ' The server's reason follows the header; for example, the reply "ERR：密码不正确" is shown as
        ' "密码不正确" after the header is cut and the text trimmed.
        If ret.StartsWith(LOGIN_ERR_HEAD) Then
            MessageBox.Show(ret.Substring(LOGIN_ERR_HEAD.Length).Trim(), "登录")
            TextPass.Focus()
            Return
        End If

        ' Every key read below must be present: a missing one throws KeyNotFoundException, and a
        ' non-numeric Timeout makes CInt throw.
        Dim info As Dictionary(Of String, String) = _pairs(ret)
        g_Login_DeptId = deptId
        g_Login_EmpId = empId
        g_Login_Pass = TextPass.Text
        g_Login_SessionId = info("SessionId")
        g_Login_EmpNm = info("EmpNm")
        g_Login_DeptNm = info("DeptNm")
        g_Timeout = CInt(info("Timeout"))
        g_bEtm = (info("Etm") = "1")
        ' The box is emptied so the password isn't left typed if this window is shown again.
        TextPass.Text = ""
        Me.Hide()
        MainFrm.Show()
    End Sub
End Class
