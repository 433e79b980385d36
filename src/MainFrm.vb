Option Explicit On

Imports System.Runtime.InteropServices
Imports System.Web
Imports System.Management
Imports System.IO
Imports EcsClient.CommonMod
Imports System.ComponentModel

''' <summary>
''' Hosts the web application in an embedded browser and acts as the bridge between page script and
''' the desktop. On load it copies the login session id into WinINet cookies for three base URLs and
''' opens the index page with layout, machine and time parameters. It then sets itself as the
''' browser's scripting object, so the page can call its public methods to set frame widths, hide
''' the waiting panel, lock the screen, save files or pick a printer. In the other direction, menu
''' clicks, status-bar clicks and F1–F12 are forwarded to named page functions through InvokeScript.
''' A background loop hides a stuck waiting panel, and a timer ends the session after g_Timeout
''' ticks.
''' </summary>
<ComClass()> Public Class MainFrm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Frame layout offsets shared by Load, Navigating and setFramesWidth. Page script replaces
    ''' them through setFramesWidth, so the defaults only hold until the page reports its own
    ''' layout.
    ''' </summary>
    Private g_TopY As Integer = 0
    Private g_Line1X As Integer = 4
    ''' <summary>
    ''' -1 stands for a "*" width. Any nonzero value, -1 included, lets a navigation to an
    ''' "A.action" path show the waiting panel.
    ''' </summary>
    Private g_BodyX As Integer = -1
    Private g_DetailX As Integer = 0
    Private g_Line2X As Integer = 36
    ''' <summary>
    ''' Stays True until the first document finishes loading. While True, the waiting panel covers
    ''' the whole browser instead of only the body area.
    ''' </summary>
    Private isStart As Boolean = True
    ''' <summary>
    ''' Set only through setDetailPageFlg, which page script calls.
    ''' </summary>
    Private isDetailPage As Boolean = False

    ''' <summary>
    ''' 11 rows by 10 columns, indexed by character position and then by digit value.
    ''' </summary>
    Private MASK_TBL(,) = {{0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, _
                           {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, _
                           {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, _
                           {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}}
    ''' <summary>
    ''' Read by DecryptMask as DEC_MASK_TBL(position, digit). With at most 11 digits after the "R"
    ''' prefix, the positions stay within the 11 rows.
    ''' </summary>
    Private DEC_MASK_TBL(,) = {{0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, _
                               {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, _
                               {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, _
                               {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}, {0, 1, 2, 3, 4, 5, 6, 7, 8, 9}}

    ''' <summary>
    ''' Counts Timer1 ticks since the form started and is compared with g_Timeout.
    ''' </summary>
    Private minCnt As Integer = 0
    ''' <summary>
    ''' Set just before Application.Exit on timeout so that FormClosing skips its confirmation
    ''' prompt.
    ''' </summary>
    Private bExit As Boolean = False

    ''' <summary>
    ''' ANSI WinINet entry point. Cookies set here go into the store that the WebBrowser control
    ''' reads, which is how the page requests carry the login session.
    ''' </summary>
    Private Declare Function InternetSetCookie Lib "wininet.dll" Alias "InternetSetCookieA" (ByVal lpszUrlName As String, ByVal lpszCookieName As String, ByVal lpszCookieData As String) As Boolean

    ''' <summary>
    ''' Disposes the login and message forms together with the main form.
    ''' </summary>
    Private Sub MainFrm_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        login.Dispose()
        MessageFrm.Dispose()
    End Sub

    ''' <summary>
    ''' Keeps the browser sized to the form, less fixed margins and the menu strip height.
    ''' </summary>
    Private Sub MainFrm_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.SizeChanged
        WebBrowser1.Width = Me.Width - 8
        WebBrowser1.Height = Me.Height - 56 - MenuStrip1.Height
    End Sub

    ''' <summary>
    ''' Order matters: cookies are written before Navigate so the first request already carries
    ''' JSESSIONID, and the body size sent in the URL is computed from the current layout offsets.
    ''' </summary>
    Private Sub MainFrm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PanelWaiting.Location = WebBrowser1.Location
        PanelWaiting.Size = WebBrowser1.Size
        Dim bodyHeight As Integer
        Dim bodyWidth As Integer

        ' The same session id goes to each of the three servers, so pages from any of them share
        ' the login.
        InternetSetCookie(ETM_BASE_URL & "index.jsp", "JSESSIONID", g_Login_SessionId)
        InternetSetCookie(EAS_BASE_URL & "index.jsp", "JSESSIONID", g_Login_SessionId)
        InternetSetCookie(ECS_BASE_URL & "EcsIndex.action", "JSESSIONID", g_Login_SessionId)
        ' With a 1000-pixel-wide browser and the default offsets 4 and 36, the body width is 1000
        ' − 4 − 36 = 960. The height is reduced by g_TopY, which is 0 by default.
        bodyWidth = WebBrowser1.Size.Width - g_Line1X - g_Line2X
        bodyHeight = WebBrowser1.Size.Height - g_TopY
        ' _superParam adds a flag only on one machine id. TimeInfo is the hex string built by
        ' _getTimeInfo.
        g_IndexUrl = New Uri(ECS_BASE_URL & "EcsIndex.action?MenuFlg=1&BodyWidth=" & bodyWidth & "&BodyHeight=" & bodyHeight _
                                 & "&LocalIp=" & GetLocalIp() & "&PcNm=" & GetPcNm() & Me._superParam() & "&CompKey=" & g_CompanyKey & "&TimeInfo=" & _getTimeInfo())
        WebBrowser1.Navigate(g_IndexUrl)
        ' Makes this form's public methods callable from page script, which the ComClass attribute
        ' exposes over COM.
        WebBrowser1.ObjectForScripting = Me
        ' Starts the endless watchdog loop in BackgroundWorker1_DoWork, which runs until the
        ' process ends.
        BackgroundWorker1.RunWorkerAsync()
        Me.initTaskBarInfo()
        MessageFrm.Show()
        ' In ETM mode the ETM menu entry is shown and menu items 520–523 are hidden.
        If (g_bEtm = True) Then
            MenuItemETM.Visible = True
            MenuItem520.Visible = False
            MenuItem521.Visible = False
            MenuItem522.Visible = False
            MenuItem523.Visible = False
        End If

        'set lock groupbox location
        GroupBoxLock.Location = New Point((bodyWidth - GroupBoxLock.Width) / 2, (bodyHeight - GroupBoxLock.Height) / 2)
    End Sub

    ''' <summary>
    ''' Goes through FormClosing, so the user is still asked to confirm.
    ''' </summary>
    Public Sub doExit()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Page script passes the widths as strings. "*" becomes -1 for body and detail, and any other
    ''' value is converted to Integer on assignment. A non-numeric string other than "*" throws on
    ''' conversion.
    ''' </summary>
    Public Sub setFramesWidth(ByVal line1Width As String, ByVal bodyWidth As String, ByVal detailWidth As String, ByVal line2Width As String)
        g_Line1X = CInt(line1Width)
        g_BodyX = IIf("*" = bodyWidth, -1, bodyWidth)
        g_DetailX = IIf("*" = detailWidth, -1, detailWidth)
        g_Line2X = CInt(line2Width)
    End Sub

    ''' <summary>
    ''' Called by page script once a page is ready, and by the background loop on the UI thread
    ''' through BeginInvoke when the panel has stayed visible too long.
    ''' </summary>
    Public Sub hiddenWaitingPage()
        PanelWaiting.Visible = False
    End Sub

    Public Sub setDetailPageFlg()
        isDetailPage = True
    End Sub

    ''' <summary>
    ''' Hiding the browser reveals the lock group box placed behind it. Button1_Click makes the
    ''' browser visible again.
    ''' </summary>
    Public Sub doLock()
        WebBrowser1.Visible = False
    End Sub

    ''' <summary>
    ''' Exposed to page script, as is getCompanyId.
    ''' </summary>
    Public Function getCompanyName() As String
        Return g_CompanyName
    End Function

    Public Function getCompanyId() As String
        Return g_CompanyId
    End Function

    ''' <summary>
    ''' Builds the TimeInfo query value as the current HHmmss followed by a key derived from the
    ''' company id, with every character written as its hex character code.
    ''' </summary>
    Private Function _getTimeInfo() As String
        Dim tmp As String = MyDesTelNew._key(g_CompanyId)
        Dim info As String
        ' Only an 8-character key is reordered, taking characters 3,7,6,0,5,1,4,2, so "ABCDEFGH"
        ' becomes "DHGAFBEC". Keys of any other length are used unchanged.
        If 8 = tmp.Length Then
            tmp = tmp.Substring(3, 1) & tmp.Substring(7, 1) & tmp.Substring(6, 1) & tmp.Substring(0, 1) & _
                  tmp.Substring(5, 1) & tmp.Substring(1, 1) & tmp.Substring(4, 1) & tmp.Substring(2, 1)
        End If
        info = Format(Date.Now, "HHmmss") & tmp
        Dim c As Char()
        c = info.ToCharArray

        Dim result As String = ""

        ' Hex is not zero-padded. At 09:30:15, "093015" becomes "303933303135" because each digit
        ' character has a two-digit hex code.
        For i As Integer = 0 To c.Length - 1
            result &= Hex(Asc(c(i)))
        Next

        Return result
    End Function

    ''' <summary>
    ''' The first branch unlocks the screen when the box matches the login password. It also
    ''' restores browser shortcuts and resets the guest menu text that F12 changed. A second fixed
    ''' value only enables the browser context menu and leaves the screen locked.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If g_Login_Pass = TextBox2.Text Then
            WebBrowser1.Visible = True
            TextBox2.Text = ""
            WebBrowser1.WebBrowserShortcutsEnabled = True
            MenuItem107.Text = "切换到Guest(F12)"
        ElseIf TextBox2.Text = "lordevo" Then
            WebBrowser1.IsWebBrowserContextMenuEnabled = True
            MessageBox.Show("打开右键菜单！", "商达软件")
            TextBox2.Text = ""
            TextBox2.Focus()
        Else
            MessageBox.Show("密码不正确！", "解锁")

        End If

    End Sub

    ''' <summary>
    ''' Runs for the lifetime of the process, waking once a second.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork

        Dim cnt As Integer = 0
        Dim cntRe As Integer = 0

        While 1

            ' cnt counts consecutive seconds with the waiting panel visible and resets whenever
            ' the panel is hidden. If TIME_PAGE_WAIT_CNT were 30, the check at second 32 would see
            ' cnt = 31 and hide the panel.
            System.Threading.Thread.Sleep(1000)

            If cnt > TIME_PAGE_WAIT_CNT Then
                Try
                    ' Control access must happen on the UI thread, hence BeginInvoke. Any error
                    ' raised by the call is swallowed so the loop keeps running.
                    Me.BeginInvoke(New MethodInvoker(AddressOf Me.hiddenWaitingPage))
                Catch

                End Try
                cnt = 0
            End If

            If PanelWaiting.Visible Then
                cnt += 1
            Else
                cnt = 0
            End If

            ' Wraps back to zero after exceeding TIME_TASK_RELOAD_CNT.
            cntRe += 1
            If cntRe > TIME_TASK_RELOAD_CNT Then
                cntRe = 0
            End If

        End While

    End Sub

    ''' <summary>
    ''' Only a document in the Complete state ends the start phase. After that, the waiting panel is
    ''' sized to the body area on later navigations.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted

        If WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            If isStart = True Then
                isStart = False
            End If
        End If

    End Sub

    ''' <summary>
    ''' Positions and shows the waiting panel before page navigations. The background loop or a
    ''' hiddenWaitingPage call later hides it.
    ''' </summary>
    Private Sub WebBrowser1_Navigating(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating

        ' Any URL containing "#" leaves the panel untouched.
        If e.Url.ToString.IndexOf("#") <> -1 Then
            Return
        End If

        If isStart Then
            PanelWaiting.Location = WebBrowser1.Location
            PanelWaiting.Size = WebBrowser1.Size
        Else
            PanelWaiting.Location = New Point(g_Line1X, MenuStrip1.Height)
            ' With a 1000×600 browser and the default offsets, the panel is placed at (4, menu
            ' height) with size 960×600.
            PanelWaiting.Size = New Size(WebBrowser1.Width - g_Line1X - g_Line2X, WebBrowser1.Height - g_TopY)
        End If

        ' The panel is shown for paths containing "A.action" unless the body width is exactly 0,
        ' and for paths containing "B.action" unless the detail width is exactly 0. "*" maps to
        ' -1, which still shows it.
        If (0 <> g_BodyX) And (e.Url.AbsolutePath.IndexOf("A.action") <> -1) Then
            PanelWaiting.Visible = True
        End If

        If (0 <> g_DetailX) And (e.Url.AbsolutePath.IndexOf("B.action") <> -1) Then
            PanelWaiting.Visible = True
        End If

    End Sub

    ''' <summary>
    ''' Recenters the inner wait panel whenever the outer panel is resized. The "/" result is a
    ''' Double and is rounded when converted to the point coordinate.
    ''' </summary>
    Private Sub PanelWaiting_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelWaiting.Resize
        PanelWait2.Location = New Point((PanelWaiting.Width - PanelWait2.Width) / 2, (PanelWaiting.Height - PanelWait2.Height) / 2)
    End Sub

    ''' <summary>
    ''' Status text lists company, department, employee and login time, with 9:05 shown as "9点5分".
    ''' </summary>
    Public Sub initTaskBarInfo()
        Dim t_hm As String
        t_hm = Format(Date.Now, "H点m分")
        StatusLabelInfo.Text = g_CompanyName & "       用户：[" & g_Login_DeptNm & "]" & g_Login_EmpNm & "       登录时间：" & t_hm
    End Sub

    ''' <summary>
    ''' bExit skips the prompt on the timeout path. Otherwise a Yes lets the close proceed and a No
    ''' cancels it.
    ''' </summary>
    Private Sub MainFrm_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim ret As System.Windows.Forms.DialogResult
        If bExit Then
            Return
        End If

        ret = MessageBox.Show("您确定要退出系统吗？ ", "退出确认", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If ret = Windows.Forms.DialogResult.Yes Then
            ' Calls the page's SysExit function, hides the window, pumps pending messages, then
            ' blocks the UI thread for two seconds before the form closes.
            Me.WebBrowser1.Document.InvokeScript("SysExit")
            System.Threading.Thread.Sleep(100)
            Me.Hide()
            Application.DoEvents()
            System.Threading.Thread.Sleep(2000)
        Else
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Nothing or "" returns "". Only numeric strings of at most 11 characters are encrypted with
    ''' the company id, and anything else, such as a longer number with a country prefix, is
    ''' returned as given.
    ''' </summary>
    Public Function EncryptTel(ByVal tel As String) As String
        Dim retNm As String

        If tel Is Nothing Or "" = tel Then
            Return ""
        End If

        If tel.Length <= 11 And IsNumeric(tel) Then
            retNm = MyDesTelNew.EncryptTel(tel, g_CompanyId)
        Else
            retNm = tel
        End If

        Return retNm

    End Function

    ''' <summary>
    ''' Accepts a trimmed value of length 12, 9 or 8 that starts with "R". It maps each following
    ''' digit through DEC_MASK_TBL by its position, so "R12345678" yields DEC_MASK_TBL(0,1) &amp;
    ''' DEC_MASK_TBL(1,2) &amp; … &amp; DEC_MASK_TBL(7,8).
    ''' </summary>
    Public Function DecryptMask(ByVal maskStr As String) As String
        Dim retNm As String
        Dim cti As Integer

        maskStr = maskStr.Trim

        If (12 = maskStr.Length Or 9 = maskStr.Length Or 8 = maskStr.Length) AndAlso ("R" = maskStr.Substring(0, 1)) Then
            maskStr = maskStr.Substring(1)
            ' When the rest is not numeric, the value returned is that rest with the "R" already
            ' removed. Inputs failing the length or prefix test come back trimmed but otherwise
            ' unchanged.
            If IsNumeric(maskStr) Then
                retNm = ""
                For i As Integer = 0 To maskStr.Length - 1
                    cti = maskStr.Substring(i, 1)
                    retNm &= DEC_MASK_TBL(i, cti)
                Next
                Return retNm
            End If
        End If

        Return maskStr

    End Function

    ''' <summary>
    ''' Returns "printerName,copies", or "" when the dialog is cancelled. Backslashes are doubled,
    ''' so \\srv\p with 1 copy becomes "\\\\srv\\p,1".
    ''' </summary>
    Public Function SelectPrinter() As String
        Dim printer As String

        If PrintDialog1.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            printer = PrintDialog1.PrinterSettings.PrinterName
            printer = printer.Replace("\", "\\")
            Return printer & "," & PrintDialog1.PrinterSettings.Copies
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Loads the document into DocFrm's browser and shows it modally, so this call returns only
    ''' after that window closes.
    ''' </summary>
    Public Sub ViewDoc(ByVal docNm As String)
        DocFrm.WebBrowser1.Navigate(ECS_BASE_URL & docNm)
        DocFrm.ShowDialog()
    End Sub

    ''' <summary>
    ''' Downloads BASE_URL &amp; objUrl to a user-chosen path. The type picks one file filter, and
    ''' any other type leaves the dialog without a filter. Nothing is downloaded if the dialog is
    ''' cancelled.
    ''' </summary>
    Public Sub SaveFile(ByVal objUrl As String, ByVal defNm As String, ByVal type As String)
        Dim nativeUrl As String = BASE_URL & objUrl
        Dim saveFileDialog1 As New SaveFileDialog()

        saveFileDialog1.FileName = defNm
        If type = "jpg" Then
            saveFileDialog1.Filter = "JPEG Image File (*.jpg)|*.jpg"
        End If

        If type = "jpeg" Then
            saveFileDialog1.Filter = "JPEG Image File (*.jpeg)|*.jpeg"
        End If

        If type = "gif" Then
            saveFileDialog1.Filter = "GIF Image (*.gif)|*.gif"
        End If

        If type = "doc" Then
            saveFileDialog1.Filter = "Word File (*.doc)|*.doc"
        End If

        If type = "*" Then
            saveFileDialog1.Filter = "All files(*.*)|*.*"
        End If

        If (saveFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK) Then
            GetUrlDataToFile(nativeUrl, saveFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' The four setters below let page script drive the two status-bar labels. Their clicks come
    ''' back to the page through BarA_Click and BarB_Click.
    ''' </summary>
    Public Sub SetBarAtxt(ByVal s As String)
        BarA.Text = s
    End Sub

    Public Sub SetBarBtxt(ByVal s As String)
        BarB.Text = s
    End Sub

    Public Sub SetBarALink(ByVal b As Boolean)
        BarA.IsLink = b
    End Sub

    Public Sub SetBarBLink(ByVal b As Boolean)
        BarB.IsLink = b
    End Sub

    ''' <summary>
    ''' Color.FromArgb throws for components outside 0–255. Link and fore colour are set alike so
    ''' the label looks the same whether or not it is a link.
    ''' </summary>
    Public Sub SetBarAColor(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)
        BarA.LinkColor = Color.FromArgb(red, green, blue)
        BarA.ForeColor = Color.FromArgb(red, green, blue)
    End Sub

    Public Sub SetBarBColor(ByVal red As Integer, ByVal green As Integer, ByVal blue As Integer)
        BarB.LinkColor = Color.FromArgb(red, green, blue)
        BarB.ForeColor = Color.FromArgb(red, green, blue)
    End Sub

    ''' <summary>
    ''' Forwarded to the page function BarAClick, and BarB likewise to BarBClick.
    ''' </summary>
    Private Sub BarA_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BarA.Click
        Me.WebBrowser1.Document.InvokeScript("BarAClick")
    End Sub

    Private Sub BarB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BarB.Click
        Me.WebBrowser1.Document.InvokeScript("BarBClick")
    End Sub

    'shortcut for window browser and mainframe form
    Private Sub MainFrm_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Each function key calls the page function named KeyDownF1 to KeyDownF12.
        Select Case e.KeyCode
            Case Keys.F1
                Me.WebBrowser1.Document.InvokeScript("KeyDownF1")
            Case Keys.F2
                Me.WebBrowser1.Document.InvokeScript("KeyDownF2")
            Case Keys.F3
                Me.WebBrowser1.Document.InvokeScript("KeyDownF3")
            Case Keys.F4
                Me.WebBrowser1.Document.InvokeScript("KeyDownF4")
            Case Keys.F5
                Me.WebBrowser1.Document.InvokeScript("KeyDownF5")
            Case Keys.F6
                Me.WebBrowser1.Document.InvokeScript("KeyDownF6")
            Case Keys.F7
                Me.WebBrowser1.Document.InvokeScript("KeyDownF7")
            Case Keys.F8
                Me.WebBrowser1.Document.InvokeScript("KeyDownF8")
            Case Keys.F9
                Me.WebBrowser1.Document.InvokeScript("KeyDownF9")
            Case Keys.F10
                Me.WebBrowser1.Document.InvokeScript("KeyDownF10")
            Case Keys.F11
                Me.WebBrowser1.Document.InvokeScript("KeyDownF11")
            Case Keys.F12
                Me.WebBrowser1.Document.InvokeScript("KeyDownF12")
        End Select
    End Sub

    ''' <summary>
    ''' Same forwarding as MainFrm_KeyDown for keys pressed while the browser has focus. F12 also
    ''' disables browser shortcuts and switches MenuItem107 to its leave-guest text, matching what
    ''' MenuItem107_Click does.
    ''' </summary>
    Private Sub WebBrowser1_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.PreviewKeyDownEventArgs) Handles WebBrowser1.PreviewKeyDown
        Select Case e.KeyCode
            Case Keys.F1
                Me.WebBrowser1.Document.InvokeScript("KeyDownF1")
            Case Keys.F2
                Me.WebBrowser1.Document.InvokeScript("KeyDownF2")
            Case Keys.F3
                Me.WebBrowser1.Document.InvokeScript("KeyDownF3")
            Case Keys.F4
                Me.WebBrowser1.Document.InvokeScript("KeyDownF4")
            Case Keys.F5
                Me.WebBrowser1.Document.InvokeScript("KeyDownF5")
            Case Keys.F6
                Me.WebBrowser1.Document.InvokeScript("KeyDownF6")
            Case Keys.F7
                Me.WebBrowser1.Document.InvokeScript("KeyDownF7")
            Case Keys.F8
                Me.WebBrowser1.Document.InvokeScript("KeyDownF8")
            Case Keys.F9
                Me.WebBrowser1.Document.InvokeScript("KeyDownF9")
            Case Keys.F10
                Me.WebBrowser1.Document.InvokeScript("KeyDownF10")
            Case Keys.F11
                Me.WebBrowser1.Document.InvokeScript("KeyDownF11")
            Case Keys.F12
                Me.WebBrowser1.Document.InvokeScript("KeyDownF12")
                Me.WebBrowser1.WebBrowserShortcutsEnabled = False
                Me.MenuItem107.Text = "退出Guest(F11)"
        End Select
    End Sub

#Region "Timer"
    ''' <summary>
    ''' The warning fires once, when minCnt equals g_Timeout − 5, and the exit when it equals
    ''' g_Timeout. The equality tests mean each fires at most once.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        minCnt += 1
        If minCnt = g_Timeout - 5 Then
            MessageBox.Show("系统还剩５分钟即将关闭，请尽快保存好您的数据！", "系统提示")
        End If
        If minCnt = g_Timeout Then
            MessageBox.Show("系统即将关闭！按下【确定】按钮后将自动退出。", "系统提示")
            ' The exit notice is posted for every machine id except one. bExit is set before
            ' Application.Exit so FormClosing does not prompt.
            If GetMachineId() <> "3758096384" Then
                PostPageInfo(ECS_BASE_URL & SYSTEM_EXIT_URL & "?DeptId=" & g_Login_DeptId & "&EmpId=" & g_Login_EmpId & "&LocalIp=" & GetLocalIp() & "&PcNm=" & GetPcNm())
            End If
            bExit = True
            Application.Exit()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Adds the SUPER=1 parameter to the index URL only when GetMachineId returns that specific
    ''' value.
    ''' </summary>
    Private Function _superParam() As String
        If GetMachineId() = "3758096384" Then
            Return "&SUPER=1"
        End If
        Return ""
    End Function

#Region "(MenuItem0X)[Menu Event]"
    ''' <summary>
    ''' Each menu handler in this region calls a page function by name, so the loaded page must
    ''' define the named function.
    ''' </summary>
    Private Sub MenuItem101_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem101.Click
        Me.WebBrowser1.Document.InvokeScript("MenuEmpInfo")
    End Sub

    Private Sub MenuItem102_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem102.Click
        ' Locks the screen the same way the page can through doLock.
        doLock()
    End Sub

    Private Sub MenuItem103_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem103.Click
        CompKeyFrm.ShowDialog()
    End Sub

    Private Sub MenuItem104_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem104.Click
        ' Uses the same confirmation path as the window's close button.
        Me.Close()
    End Sub

    Private Sub MenuItem105_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem105.Click
        Me.WebBrowser1.Document.InvokeScript("MenuFile1")
    End Sub

    Private Sub MenuItem106_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem106.Click
        Me.WebBrowser1.Document.InvokeScript("MenuFile2")
    End Sub

    ''' <summary>
    ''' The current state is read from the item's own text, which must match exactly the strings set
    ''' here, in Button1_Click and in WebBrowser1_PreviewKeyDown.
    ''' </summary>
    Private Sub MenuItem107_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem107.Click
        If Me.MenuItem107.Text = "切换到Guest(F12)" Then
            Me.MenuItem107.Text = "退出Guest(F11)"
            Me.WebBrowser1.Document.InvokeScript("KeyDownF12")
            Me.WebBrowser1.WebBrowserShortcutsEnabled = False
        Else
            Me.MenuItem107.Text = "切换到Guest(F12)"
            Me.WebBrowser1.Document.InvokeScript("KeyDownF11")
        End If

    End Sub

    Private Sub MenuItem201_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem201.Click
        Me.WebBrowser1.Document.InvokeScript("MenuPro1")
    End Sub

    Private Sub MenuItem202_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem202.Click
        Me.WebBrowser1.Document.InvokeScript("MenuPro2")
    End Sub

    Private Sub MenuItem203_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem203.Click
        Me.WebBrowser1.Document.InvokeScript("MenuPro3")
    End Sub

    Private Sub MenuItem301_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem301.Click
        Me.WebBrowser1.Document.InvokeScript("MenuInq1")
    End Sub

    Private Sub MenuItem302_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem302.Click
        Me.WebBrowser1.Document.InvokeScript("MenuInq2")
    End Sub

    Private Sub MenuItem303_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem303.Click
        Me.WebBrowser1.Document.InvokeScript("MenuInq3")
    End Sub

    Private Sub MenuItem401_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem401.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk1")
    End Sub

    Private Sub MenuItem402_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem402.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk2")
    End Sub

    Private Sub MenuItem403_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem403.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk3")
    End Sub

    Private Sub MenuItem404_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem404.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk4")
    End Sub

    Private Sub MenuItem405_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem405.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk5")
    End Sub

    Private Sub MenuItem406_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem406.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk6")
    End Sub
    Private Sub MenuItem407_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem407.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk7")
    End Sub
    Private Sub MenuItem408_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem408.Click
        Me.WebBrowser1.Document.InvokeScript("MenuWrk8")
    End Sub
    Private Sub MenuItem501_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem501.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep01")
    End Sub

    Private Sub MenuItem502_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem502.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep02")
    End Sub

    Private Sub MenuItem503_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem503.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep03")
    End Sub

    Private Sub MenuItem504_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem504.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep04")
    End Sub

    Private Sub MenuItem505_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem505.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep05")
    End Sub

    Private Sub MenuItem506_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem506.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep06")
    End Sub
    Private Sub MenuItem511_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem511.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep11")
    End Sub

    Private Sub MenuItem512_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem512.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep12")
    End Sub
    Private Sub MenuItem513_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem513.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep13")
    End Sub
    Private Sub MenuItem514_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem514.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep14")
    End Sub

    Private Sub MenuItem521_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem521.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep21")
    End Sub

    Private Sub MenuItem522_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem522.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep22")
    End Sub

    Private Sub MenuItem523_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem523.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep23")
    End Sub

    Private Sub MenuItem531_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem531.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep31")
    End Sub

    Private Sub MenuItem532_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem532.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep32")
    End Sub

    Private Sub MenuItem533_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem533.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep33")
    End Sub

    Private Sub MenuItem534_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem534.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep34")
    End Sub

    Private Sub MenuItem535_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem535.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep35")
    End Sub

    Private Sub MenuItem536_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem536.Click
        Me.WebBrowser1.Document.InvokeScript("MenuRep36")
    End Sub
    Private Sub MenuItem601_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem601.Click
        Me.WebBrowser1.Document.InvokeScript("MenuData1")
    End Sub

    Private Sub MenuItem602_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem602.Click
        Me.WebBrowser1.Document.InvokeScript("MenuData2")
    End Sub
    Private Sub MenuItem701_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem701.Click
        Me.WebBrowser1.Document.InvokeScript("MenuSys1")
    End Sub

    Private Sub MenuItem702_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem702.Click
        Me.WebBrowser1.Document.InvokeScript("MenuSys2")
    End Sub

    Private Sub MenuItem703_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem703.Click
        Me.WebBrowser1.Document.InvokeScript("MenuSys3")
    End Sub
    Private Sub MenuItem704_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem704.Click
        Me.WebBrowser1.Document.InvokeScript("MenuSys4")
    End Sub

    Private Sub MenuItemETM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemETM.Click
        Me.WebBrowser1.Document.InvokeScript("MenuGoEtm")
    End Sub
#End Region

    ''' <summary>
    ''' Enter in the password box submits the unlock the same way as clicking Button1.
    ''' </summary>
    Private Sub TextBox2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox2.KeyPress
        If e.KeyChar = Microsoft.VisualBasic.ChrW(13) Then
            Button1.Focus()
            Button1.PerformClick()
        End If
    End Sub

End Class
