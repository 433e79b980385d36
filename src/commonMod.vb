' Shared helpers and global state for a desktop client that talks to JSP pages on a server. Public
' fields hold server base addresses, relative page paths, and login, session and company values
' that the rest of the program reads and writes. The HTTP helpers (POST, GET and download-to-file)
' never throw: on failure they return the FATAL_ERROR string or False, and they release responses
' and readers through overloaded _close routines that ignore their own errors. Other routines do
' several related jobs: they hash strings to hex MD5, read and write SYS.ini beside the executable
' through Win32 profile APIs, load the server date into g_ServerYmd, and gather machine details,
' including a disk signature, the host name, the first IP and a registry value decrypted through
' MyDesPass.
Imports System.Net
Imports System.IO
Imports System.Web
Imports System.Security.Cryptography
Imports System.Runtime.InteropServices
Imports System.Text
Imports System.Management
Imports Microsoft.Win32
Module CommonMod

    ''' <summary>
    ''' 当前版本号
    ''' </summary>
    ''' <remarks>
    '''  1.0 : 报销/消费服务
    '''  1.1 : 增加个人账户 -- 库的结构有变
    '''  1.2 : 报销单打印加入出差地及出差天数
    '''  1.3 : 个人信息 -- 银行帐号下拉
    '''  1.4 : 固定资产开始
    '''  1.5 : 自动更新提示加入密码
    '''  1.6 : 0106省市县
    '''  1.7 : CS、mis-client 加入照相
    '''  1.8 : 增加设备台帐管理 0608
    '''  1.9 : 增加设备台帐管理 0608
    '''  1.10: 添加银行接口 0803
    '''  1.11: 添加交易日志 0804
    '''  1.12: 人员信息中添加离婚 1110
    '''  1.13: 添加单据审核 1221
    '''  1.14: 合并2项对账单 1222
    '''  1.15: v20090518 修补合同审核的BUG
    '''  1.16: v20090628 加入历史保存记录    
    '''  1.17: v20090701 加入历史保存记录,（增加员工抵扣、修正自动备份按员工目录存储的问题）    
    '''  1.18: v20090729 加入审核通过/驳回历史保存记录,供结算退款参考，添加结算退款使用证明（fixedOut2.jsp,fixedFcard.jsp）
    ''' 
    ''' </remarks>
    Public Const CURRENT_VERSION As String = "1.18"

    ''' <summary>
    ''' 是否为ETM用户
    ''' </summary>
    ''' <remarks>第一个程序中根据登录人的ID判断，是否是ETM使用者，如果是的话，则第二个程序登录成功后进入ETM系列页面。</remarks>
    Public g_bEtm As Boolean = False

    ''' <summary>
    ''' 是否为EAS用户
    ''' </summary>
    Public g_bEas As Boolean = False

    Public TIME_PAGE_WAIT_CNT As Integer = 3

    ''' <summary>
    ''' 定时查看任务个数
    ''' </summary>
    Public TIME_TASK_RELOAD_CNT As Integer = 300

    ''' <summary>
    ''' ETM base URL
    ''' </summary>
    Public ETM_BASE_URL As String = "http://localhost:8080/etm/"
    ''' <summary>
    ''' ECS base URL
    ''' </summary>
    Public ECS_BASE_URL As String = "http://localhost:8080/ecs/"

    ''' <summary>
    ''' EAS base URL
    ''' </summary>
    Public EAS_BASE_URL As String = "http://localhost:8080/eas/"

    ''' <summary>
    ''' 发布时使用的地址
    ''' </summary>
    Public BASE_URL As String = "http://localhost:8080/"

    ''' <summary>
    ''' 致命错误代码
    ''' </summary>
    Public FATAL_ERROR As String = "FatalError"

    ''' <summary>
    ''' 登录错误
    ''' </summary>
    Public LOGIN_ERROR As String = "LoginError"

    ''' <summary>
    ''' 获取部门的地址作为正式地址
    ''' </summary>
    Public GET_DEPT_URL As String = "pages/GetDeptLst.jsp"

    ''' <summary>
    ''' 获取一个部门下的所有员工列表
    ''' </summary>
    Public GET_EMP_URL As String = "pages/GetEmpLst.jsp?deptId="

    ''' <summary>
    ''' 获取到期日期的地址作为正式地址
    ''' </summary>
    Public GET_LICENSE_URL As String = "pages/GetLicenseInfo.jsp"

    ''' <summary>
    ''' 获取公司信息
    ''' </summary>
    Public GET_LICENSE_COMP_URL As String = "pages/sysmember.jsp"

    ''' <summary>
    ''' 获取公司信息
    ''' </summary>
    Public GET_LICENSE_ETM_COMP_URL As String = "pages/sysmember7.jsp"

    ''' <summary>
    ''' 获取公司信息
    ''' </summary>
    Public GET_LICENSE_EAS_COMP_URL As String = "pages/sysmember6.jsp"

    ''' <summary>
    ''' 获取服务器日期
    ''' </summary>
    Public GET_SERVER_DATE_URL As String = "pages/serverdate.jsp"

    ''' <summary>
    ''' 登录
    ''' </summary>
    Public LOGIN_URL As String = "pages/Login.jsp"

    ''' <summary>
    ''' Exit
    ''' </summary>
    Public SYSTEM_EXIT_URL As String = "pages/SysExit.jsp"

    ''' <summary>
    ''' 获取消息
    ''' </summary>
    Public GET_MESSAGE_URL As String = "pages/GetMyMessage.jsp"

    ''' <summary>
    ''' 更新消息状态
    ''' </summary>
    Public UPDATE_MESSAGE_URL As String = "pages/UpdateMyMessage.jsp"



    ''' <summary>
    ''' 服务器地址
    ''' </summary>
    Public SYS_IP As String = ""
    Public SYS_PORT As String = "8080"

    ''' <summary>
    ''' 服务器时间
    ''' </summary>
    Public g_ServerYmd As String = "20100101"

    ''' <summary>
    ''' 会话超时时间
    ''' </summary>
    Public g_Timeout As Integer = 1440

    ''' <summary>
    ''' 超期警告
    ''' </summary>
    Public g_LicenseAlert As String = ""

    ''' <summary>
    ''' 公司名
    ''' </summary>
    Public g_CompanyName As String = ""

    ''' <summary>
    ''' 公司ID
    ''' </summary>
    Public g_CompanyId As String = "99999"

    ''' <summary>
    ''' 公司密钥
    ''' </summary>
    Public g_CompanyKey As String = ""

    ''' <summary>
    ''' 登录员工ID
    ''' </summary>
    Public g_Login_EmpId As String = ""

    ''' <summary>
    ''' 登录员工密码
    ''' </summary>
    Public g_Login_Pass As String = ""

    ''' <summary>
    ''' 登录员工姓名
    ''' </summary>
    Public g_Login_EmpNm As String = ""

    ''' <summary>
    ''' 登录员工部门ID
    ''' </summary>
    Public g_Login_DeptId As String = ""

    ''' <summary>
    ''' 登录员工部门名称
    ''' </summary>
    Public g_Login_DeptNm As String = ""

    '本月所选用户
    ''' <summary>
    ''' 上次人员ID
    ''' </summary>
    Public g_Last_EmpId As String = ""

    ''' <summary>
    ''' 上次部门ID
    ''' </summary>
    Public g_Last_DeptId As String = ""

    ''' <summary>
    ''' 首页面的地址
    ''' </summary>
    Public g_IndexUrl As Uri = Nothing

    ''' <summary>
    ''' 登录会话Id
    ''' </summary>
    Public g_Login_SessionId As String = ""

    ''' <summary>
    ''' The colon in this value is the full-width character, not ASCII ":", so any text compared
    ''' with it must use the same character.
    ''' </summary>
    Public LOGIN_ERR_HEAD As String = "ERR："

    ''' <summary>
    ''' 保存的processID
    ''' </summary>
    Public g_sav_processId As String = ""

    ''' <summary>
    ''' 保存的processType
    ''' </summary>
    Public g_sav_processType As String = ""


    ''' <summary>
    ''' POST方式传递页面数据
    ''' </summary>
    ''' <param name="WebUrl">网页地址</param>
    ''' <returns>获得的网页信息字符串</returns>
    Public Function PostPageInfo(ByVal WebUrl As String) As String
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpResp As HttpWebResponse = Nothing

        Dim divUrl() As String = WebUrl.Split("?")
        Dim baseUrl As String = divUrl(0)
        Dim reader As StreamReader = Nothing
        Dim respHTML As String

        Try
            ' Only the text between the first and second "?" becomes the form body, so "a.jsp?x=1?y"
            ' posts "x=1". A URL with no "?" returns FATAL_ERROR.
            Dim postByte() As Byte = Encoding.UTF8.GetBytes(divUrl(1))
            Dim uri As Uri = New Uri(baseUrl)
            httpReq = WebRequest.Create(uri)
            httpReq.Method = "POST"
            httpReq.ContentType = "application/x-www-form-urlencoded"
            ' ContentLength is the UTF-8 byte count, not the character count, because each
            ' non-ASCII character takes several bytes; it must be set before GetRequestStream is
            ' opened.
            httpReq.ContentLength = postByte.Length

            ' Disposing the request stream completes the body before GetResponse is called.
            Using stream As Stream = httpReq.GetRequestStream
                stream.Write(postByte, 0, postByte.Length)
            End Using

            httpResp = httpReq.GetResponse
            ' The reply is always decoded as UTF-8, whatever charset the server declares.
            reader = New StreamReader(httpResp.GetResponseStream, Encoding.GetEncoding("UTF-8"))
            respHTML = reader.ReadToEnd()

        Catch ex As Exception
            ' A malformed URL, a network failure and an HTTP error status (GetResponse throws on
            ' these) all collapse into FATAL_ERROR, so callers must compare the result with
            ' FATAL_ERROR instead of catching exceptions.
            respHTML = FATAL_ERROR
        Finally
            ' Both variables may still be Nothing if the Try failed early; _close skips Nothing,
            ' so this cleanup always runs without throwing.
            _close(httpResp)
            _close(reader)
        End Try

        Return respHTML
    End Function

    ''' <summary>
    ''' 请求页面的字符串
    ''' </summary>
    ''' <param name="WebUrl">网页地址</param>
    ''' <returns>获得的网页信息字符串</returns>
    Public Function GetPageInfo(ByVal WebUrl As String) As String
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpResp As HttpWebResponse = Nothing
        Dim reader As StreamReader = Nothing
        Dim respHTML As String

        Try
            ' Same contract as PostPageInfo, but the whole URL, query string included, is sent as
            ' a GET.
            Dim uri As Uri = New Uri(WebUrl)
            httpReq = WebRequest.Create(uri)
            httpReq.Method = "GET"
            httpResp = httpReq.GetResponse
            reader = New StreamReader(httpResp.GetResponseStream, Encoding.GetEncoding("UTF-8"))
            respHTML = reader.ReadToEnd()
        Catch ex As Exception
            respHTML = FATAL_ERROR
        Finally
            _close(httpResp)
            _close(reader)
        End Try

        Return respHTML
    End Function

    ''' <summary>
    ''' 取得URL指向的2进制数据存到文件
    ''' </summary>
    ''' <param name="WebUrl">网页地址</param>
    ''' <param name="filePath">下载的文件</param>
    ''' <returns>True表正常，False表异常</returns>
    Public Function GetUrlDataToFile(ByVal WebUrl As String, ByVal filePath As String) As Boolean
        Dim httpReq As HttpWebRequest = Nothing
        Dim httpResp As HttpWebResponse = Nothing
        Dim reader As BinaryReader = Nothing
        Dim fs As FileStream = Nothing
        Dim bw As BinaryWriter = Nothing

        Try
            Dim uri As Uri = New Uri(WebUrl)
            httpReq = WebRequest.Create(uri)
            httpReq.Method = "GET"
            httpResp = httpReq.GetResponse
            ' BinaryReader is used only for its BaseStream; the whole body is buffered in memory
            ' before the file is opened.
            reader = New BinaryReader(httpResp.GetResponseStream)
            Dim body As New MemoryStream()
            reader.BaseStream.CopyTo(body)
            ' FileMode.Create replaces any existing file only once the whole body has arrived, so a
            ' request that fails leaves the old file untouched.
            fs = New FileStream(filePath, FileMode.Create)
            bw = New BinaryWriter(fs)
            bw.Write(body.ToArray())

            ' Returning inside Try still runs Finally, so the writer, file and response are closed
            ' before the caller sees True.
            Return True
        Catch ex As Exception
            Return False
        Finally
            ' The writer is closed before fs so its buffered bytes are flushed into the file; the
            ' later fs close then has nothing left to do.
            _close(bw)
            _close(fs)
            _close(httpResp)
            _close(reader)
        End Try
    End Function

    ''' <summary>
    ''' Every _close overload has the same shape: return on Nothing, close, and swallow any
    ''' exception, so Finally blocks can call them unconditionally.
    ''' </summary>
    Private Sub _close(ByVal br As BinaryReader)
        If br Is Nothing Then Return
        Try
            br.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _close(ByVal bw As BinaryWriter)
        If bw Is Nothing Then Return
        Try
            bw.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _close(ByVal fs As FileStream)
        If fs Is Nothing Then Return
        Try
            fs.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _close(ByVal reader As StreamReader)
        If reader Is Nothing Then Return
        Try
            reader.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub _close(ByVal httpResp As HttpWebResponse)
        If httpResp Is Nothing Then Return
        Try
            httpResp.Close()
        Catch ex As Exception

        End Try
    End Sub

    Public Function getNameByString(ByVal str As String) As String
        ' Comparing a string with Nothing in VB treats Nothing as "", so a blank or
        ' whitespace-only input returns "".
        If str.Trim() = Nothing Then Return ""

        Dim nameValuePair() As String = str.Split("=")

        ' Exactly one "=" is required: "a=b" gives "a", while "a" or "a=b=c" gives "". The name is
        ' not trimmed, so "x = 5" yields "x " here but "5" from getValByString.
        If nameValuePair.Length <> 2 Then
            Return ""
        End If

        Return nameValuePair(0)

    End Function

    Public Function getValByString(ByVal str As String) As String
        If str.Trim() = Nothing Then Return ""

        Dim nameValuePair() As String = str.Split("=")

        If nameValuePair.Length <> 2 Then
            Return ""
        End If

        ' Only the value side is trimmed; the split rules match getNameByString.
        Return nameValuePair(1).Trim()

    End Function
    ''' <summary>
    ''' 获取ASCII的MD5值
    ''' </summary>
    ''' <param name="strSource">原字符串</param>
    ''' <param name="Code">16/32</param>
    ''' <returns>MD5值</returns>
    Public Function MD5(ByVal strSource As String, ByVal Code As Short) As String
        Dim i As Integer
        Dim sTmp As String
        Dim objByte() As Byte
        Dim objMD5 As HashAlgorithm

        ' ASCIIEncoding turns every non-ASCII character into "?" before hashing, so Chinese text
        ' hashes as question marks; MD5X hashes UTF-16 bytes instead.
        objByte = New ASCIIEncoding().GetBytes(strSource)
        objMD5 = HashAlgorithm.Create("MD5")
        objByte = objMD5.ComputeHash(objByte)

        sTmp = ""
        ' MD5 produces 16 bytes, each written as two lowercase hex digits. Code 16 takes bytes 4
        ' through 11, giving 16 characters, while Code 32 and any other value both give all 16
        ' bytes, 32 characters.
        Select Case Code
            Case 16
                For i = 4 To 11 '0开始
                    sTmp = sTmp & objByte(i).ToString("x2")
                Next
            Case 32
                For i = 0 To 15
                    sTmp = sTmp & objByte(i).ToString("x2")
                Next
            Case Else
                For i = 0 To objByte.Length - 1
                    sTmp = sTmp & objByte(i).ToString("x2")
                Next
        End Select

        Return sTmp

    End Function

    ''' <summary>
    ''' 获取Unicode的MD5值
    ''' </summary>
    ''' <param name="strSource">原字符串</param>
    ''' <param name="Code">16/32</param>
    ''' <returns>MD5值</returns>
    Public Function MD5X(ByVal strSource As String, ByVal Code As Short) As String
        Dim i As Integer
        Dim sTmp As String
        Dim objByte() As Byte
        Dim objMD5 As HashAlgorithm

        ' UnicodeEncoding is UTF-16 little-endian, so "ab" hashes the bytes 61 00 62 00 and gives
        ' a different digest from MD5 for the same text.
        objByte = New UnicodeEncoding().GetBytes(strSource)
        objMD5 = HashAlgorithm.Create("MD5")
        objByte = objMD5.ComputeHash(objByte)

        sTmp = ""
        Select Case Code
            Case 16
                For i = 4 To 11 '0开始
                    sTmp = sTmp & objByte(i).ToString("x2")
                Next
            Case 32
                For i = 0 To 15
                    sTmp = sTmp & objByte(i).ToString("x2")
                Next
            Case Else
                For i = 0 To objByte.Length - 1
                    sTmp = sTmp & objByte(i).ToString("x2")
                Next
        End Select

        Return sTmp

    End Function

    ''' <summary>
    ''' The "A" alias is the ANSI entry point; lpReturnedString is a caller-allocated buffer that
    ''' the API fills in place.
    ''' </summary>
    Private Declare Function GetPrivateProfileString Lib "kernel32" Alias "GetPrivateProfileStringA" _
       (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
       ByVal lpDefault As String, ByVal lpReturnedString As String, _
       ByVal nSize As Integer, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' 读取SYS.ini配置
    ''' </summary>
    ''' <param name="Section">段名</param>
    ''' <param name="AppName">参数名</param>
    ''' <param name="lpDefault">默认值</param>
    ''' <returns>参数值</returns>
    Public Function GetEcsSetting(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String) As String
        Dim strRead As String = ""
        Dim nSize As Integer

        ' LSet pads the string to 256 spaces to form the buffer, and the API writes the value
        ' followed by a null character. For the value "abc", InStr finds the null at position 4
        ' and Left returns 3 characters; for a missing key, lpDefault is copied instead.
        strRead = LSet(strRead, 256)
        nSize = Len(strRead)
        ' The API's return count is ignored; the result is cut at the first null character
        ' instead.
        GetPrivateProfileString(Section, AppName, lpDefault, strRead, nSize, Application.StartupPath & "/SYS.ini")
        Return Left(strRead, InStr(strRead, vbNullChar) - 1)

    End Function


    Private Declare Function WritePrivateProfileString Lib "kernel32" Alias "WritePrivateProfileStringA" _
       (ByVal lpApplicationName As String, ByVal lpKeyName As String, _
       ByVal lpString As String, ByVal lpFileName As String) As Integer

    ''' <summary>
    ''' 写入SYS.ini
    ''' </summary>
    ''' <param name="Section">段名</param>
    ''' <param name="AppName">参数名</param>
    ''' <param name="lpDefault">参数值</param>
    ''' <returns>0表失败，否则成功</returns>
    Public Function WriteEcsSetting(ByVal Section As String, ByVal AppName As String, ByVal lpDefault As String) As Long
        ' The Win32 Integer result is widened to Long; zero means the write failed. The API
        ' creates the file, section or key if any of them is absent.
        Return WritePrivateProfileString(Section, AppName, lpDefault, Application.StartupPath & "/SYS.ini")
    End Function


    ''' <summary>
    ''' 获取服务器日期
    ''' </summary>
    Public Sub LoadServerDate()
        ' The date is always fetched from ETM_BASE_URL, whatever g_bEtm or g_bEas hold.
        Dim s As String = GetPageInfo(ETM_BASE_URL & GET_SERVER_DATE_URL).Trim()
        ' Only an 8-character numeric reply is stored; FATAL_ERROR is longer than 8 characters, so
        ' it fails the length test too. Any rejected reply leaves g_ServerYmd at its previous
        ' value.
        If Not s = FATAL_ERROR And s.Length = 8 AndAlso IsNumeric(s) Then
            g_ServerYmd = s
        Else
            '错误不处理
        End If
    End Sub

    ''' <summary>
    ''' 获取机器ID，第一个硬盘的SN
    ''' </summary>
    Public Function GetMachineId() As String
        Try
            Using physicalHardDrives As ManagementObjectSearcher = _
                New ManagementObjectSearcher("select * from win32_diskdrive"), drives As ManagementObjectCollection = physicalHardDrives.Get
                ' The loop reads the WMI Win32_DiskDrive Signature of each drive and keeps the
                ' first non-zero one. If no drive has one, the result is "0"; a WMI or conversion
                ' error returns "".
                Dim deviceID As UInt32 = 0
                For Each drive As ManagementObject In drives
                    ' Each ManagementObject is disposed right after its signature is read; the
                    ' non-zero test runs after the Using block ends.
                    Using drive
                        deviceID = drive("signature")
                    End Using
                    If deviceID > 0 Then Exit For
                Next
                Return deviceID.ToString()
            End Using
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' 获取本机IP
    ''' </summary>
    Public Function GetLocalIp() As String
        Dim hostinfo As IPHostEntry
        hostinfo = System.Net.Dns.GetHostEntry(Dns.GetHostName)
        ' Returns whichever address DNS lists first for this host, which may be IPv6 or loopback.
        ' There is no Try, so a resolution error or an empty list propagates to the caller.
        Return hostinfo.AddressList.GetValue(0).ToString
    End Function

    ''' <summary>
    ''' 获取机器名称
    ''' </summary>
    Public Function GetPcNm() As String
        Return Dns.GetHostName()
    End Function

    ''' <summary>
    ''' 读取注册表HKEY_LOCAL_MACHINE的键值
    ''' </summary>
    ''' <param name="path">路径</param>
    ''' <param name="key">名称</param>
    ''' <returns>值</returns>
    Public Function ReadRegeditRootKey(ByVal path As String, ByVal key As String) As String
        Dim res As String = ""
        Try
            ' Opens HKEY_LOCAL_MACHINE\path read-only. A missing subkey leaves res as "", and
            ' access errors are swallowed, also leaving "".
            Using hklm = Registry.LocalMachine.OpenSubKey(path)
                If Not hklm Is Nothing Then
                    ' GetValue returns Nothing when the value name is absent, so res can be
                    ' Nothing; ReadCPass checks for that.
                    res = hklm.GetValue(key)
                End If
            End Using
        Catch
        End Try
        Return res
    End Function

    ''' <summary>
    ''' 读取CPass密码
    ''' </summary>
    Public Function ReadCPass() As String
        Dim c As String = ReadRegeditRootKey("SOFTWARE", "CPassWord")
        ' Only Nothing, meaning the value is absent, skips decryption; an "" from a missing subkey
        ' or a read error is still passed to MyDesPass.Decrypt.
        If c Is Nothing Then Return ""
        Return MyDesPass.Decrypt(c)
    End Function


End Module
