''' <summary>
''' Logs in and exercises MainFrm. The tests cover the lock screen, the methods the web page calls
''' through ObjectForScripting, opening DocFrm and downloading a served file to disk.
''' </summary>
Public Class MainFrmTests
    Inherits GuiTest

    Private Function LogInMain() As MainFrm
        LogIn(StartLogin(), "销售部", "张三", "123456")
        Return Forms.MainFrm
    End Function

    <Fact>
    Public Sub LockHidesThePageAndOnlyTheLoginPasswordUnlocks()
        Dim main As MainFrm = LogInMain()
        ' This menu item locks the window: the page is hidden until the password typed in TextBox2
        ' matches the login password.
        main.MenuItem102.PerformClick()
        Assert.False(main.WebBrowser1.Visible)
        Using boxes As New MessageBoxes
            main.TextBox2.Text = "654321"
            main.Button1.PerformClick()
            Assert.True(WaitFor(Function() boxes.Count > 0))
            Assert.Equal({"密码不正确！"}, boxes)
        End Using
        Assert.False(main.WebBrowser1.Visible)
        main.TextBox2.Text = "123456"
        ' OnKeyPress is protected, so it is called by reflection; Enter (13) unlocks just as
        ' Button1 does and clears the box.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(main.TextBox2, {New KeyPressEventArgs(ChrW(13))})
        Assert.True(main.WebBrowser1.Visible)
        Assert.Equal("", main.TextBox2.Text)
    End Sub

    <Fact>
    Public Sub ThePageBridgeEncryptsPhonesByCompanyAndDecodesMasks()
        Dim main As MainFrm = LogInMain()
        Assert.Same(main, main.WebBrowser1.ObjectForScripting)
        ' An 11-digit number is encrypted to 32 hex keyed by the company id. Dashed or 12-digit
        ' input comes back unchanged, and Nothing gives "".
        Dim hex As String = main.EncryptTel("13800138000")
        Assert.Matches("^[0-9A-F]{32}$", hex)
        Assert.Equal("13800138000", MyDesTelNew.DecryptTel(hex, "20002"))
        Assert.Equal("0571-8888", main.EncryptTel("0571-8888"))
        Assert.Equal("138001380001", main.EncryptTel("138001380001"))
        Assert.Equal("", main.EncryptTel(Nothing))
        ' After trimming, an R followed by 8 or 11 digits loses the R. Six digits or another
        ' leading letter leave the text as it is.
        Assert.Equal("12345678", main.DecryptMask("R12345678"))
        Assert.Equal("12345678901", main.DecryptMask(" R12345678901 "))
        Assert.Equal("R123456", main.DecryptMask("R123456"))
        Assert.Equal("X1234567", main.DecryptMask("X1234567"))
    End Sub

    <Fact>
    Public Sub ViewDocOpensDocFrmOnTheDocument()
        Dim main As MainFrm = LogInMain()
        Dim shown As Boolean = False
        WhenShown(Function(x) TypeOf x Is DocFrm, Sub(x)
                                                       shown = True
                                                       x.Close()
                                                   End Sub)
        main.ViewDoc("doc/help.html")
        Assert.True(shown)
    End Sub

    <Fact>
    Public Sub DownloadCopiesTheServersFileByteForByteAndAMissingOneFails()
        ' The test server serves plain files from the "files" folder beside its data file, so this
        ' path answers BASE_URL & "ecs/upload/t.bin".
        Dim served As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "files", "ecs", "upload", "t.bin")
        Directory.CreateDirectory(Path.GetDirectoryName(served))
        ' The upper bound 5000000 gives 5,000,001 bytes, and seed 7 makes the content the same on
        ' each run.
        Dim bytes(5000000) As Byte
        Dim random As New Random(7)
        random.NextBytes(bytes)
        File.WriteAllBytes(served, bytes)
        Dim saved As String = Path.GetTempFileName()
        LogInMain()
        Assert.True(GetUrlDataToFile(BASE_URL & "ecs/upload/t.bin", saved))
        Assert.Equal(bytes, File.ReadAllBytes(saved))
        Assert.False(GetUrlDataToFile(BASE_URL & "ecs/upload/none.bin", saved))
        ' The failed download returns False and leaves the earlier file untouched.
        Assert.Equal(bytes, File.ReadAllBytes(saved))
        File.Delete(saved)
    End Sub
End Class
