''' <summary>
''' Checks that the server address and the company key are saved to SYS.ini and read back when the
''' login window next starts. Each dialog rejects empty input with a message before it saves.
''' </summary>
Public Class SettingsTests
    Inherits GuiTest

    <Fact>
    Public Sub ServerAddressIsSavedToSysIniAndReadBackAtTheNextStart()
        ' Without SYS.ini, the IP falls back to localhost and the port to the SYS_PORT held before
        ' load.
        File.Delete(Application.StartupPath & "/SYS.ini")
        SYS_PORT = "8080"
        Dim f As login = StartLogin()
        Assert.Equal("http://localhost:8080/ecs/", ECS_BASE_URL)
        Dim shown() As String = Nothing
        Using boxes As New MessageBoxes
            ' SetIpFrm is modal, so it is answered from a timer inside its own loop: an empty IP
            ' and then an empty port are each refused, and the third save succeeds.
            WhenShown(Function(x) TypeOf x Is SetIpFrm,
                      Sub(x)
                          Dim d As SetIpFrm = x
                          shown = {d.TextIP.Text, d.TextPORT.Text}
                          d.TextIP.Text = ""
                          d.ButtonSave.PerformClick()
                          d.TextIP.Text = "127.0.0.1"
                          d.TextPORT.Text = ""
                          d.ButtonSave.PerformClick()
                          d.TextPORT.Text = PORT
                          d.ButtonSave.PerformClick()
                      End Sub)
            f.ButtonSetIp.PerformClick()
            Assert.Equal({"请设置服务器域名或IP地址。", "请设置服务器端口。"}, boxes)
        End Using
        Assert.Equal({"localhost", "8080"}, shown)
        Assert.Equal("127.0.0.1", GetEcsSetting("SYS", "SYS_IP", ""))
        Assert.Equal(PORT, GetEcsSetting("SYS", "SYS_PORT", ""))
        Dim urls() As String = {BASE_URL, ETM_BASE_URL, ECS_BASE_URL, EAS_BASE_URL}
        Assert.Equal({"http://127.0.0.1:18080/", "http://127.0.0.1:18080/etm/", "http://127.0.0.1:18080/ecs/", "http://127.0.0.1:18080/eas/"}, urls)
        ' The lists reload from the new address right after saving.
        Assert.Equal(2, f.ComboDept.Items.Count)

        CloseAll()
        ' Blanking these forces the next start to read the address back from SYS.ini.
        SYS_IP = ""
        ECS_BASE_URL = ""
        f = StartLogin()
        Assert.Equal("127.0.0.1", SYS_IP)
        Assert.Equal("http://127.0.0.1:18080/ecs/", ECS_BASE_URL)
        Assert.Equal(2, f.ComboDept.Items.Count)
    End Sub

    <Fact>
    Public Sub CompanyKeyIsStoredEncryptedAndCarriedInTheIndexUrlAfterARestart()
        LogIn(StartLogin(), "财务部", "王五", "pass")
        Using boxes As New MessageBoxes
            WhenShown(Function(x) TypeOf x Is CompKeyFrm,
                      Sub(x)
                          Dim d As CompKeyFrm = x
                          ' The first Save with an empty key is refused with a message, and the
                          ' dialog stays open for the second.
                          d.ButtonSave.PerformClick()
                          d.TextKey.Text = "KEY-2026"
                          d.ButtonSave.PerformClick()
                      End Sub)
            Forms.MainFrm.MenuItem103.PerformClick()
            Assert.Equal({"请输入公司密钥。"}, boxes)
        End Using
        Dim stored As String = GetEcsSetting("SYS", "COMP_KEY", "")
        Assert.NotEqual("", stored)
        ' The setting holds only the MyDesCompany ciphertext, not the typed key.
        Assert.DoesNotContain("KEY-2026", stored)

        CloseAll()
        g_CompanyKey = ""
        LogIn(StartLogin(), "财务部", "王五", "pass")
        Assert.Equal("KEY-2026", g_CompanyKey)
        ' After the restart, the key decrypted at load is carried in the index URL's CompKey
        ' parameter.
        Assert.Contains("&CompKey=KEY-2026&", g_IndexUrl.ToString())
    End Sub
End Class
