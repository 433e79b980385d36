' Stand-in for the ECS server, which can't be had here: a small HttpListener program that answers the
' pages EcsClient asks for under /ecs/pages/. Its company, departments, employees, session timeout and
' messages come from a plain text data file read at start (see ecs-data.txt); the password is checked for
' real, and which messages are read lives in its memory while it runs. Other paths are plain files from
' the folder "files" beside the data file.
Public Class EcsServer
    Private ReadOnly listener As New HttpListener
    Private company() As String = {"company", "", ""}
    Private timeout As String = "1440"
    Private ReadOnly depts As New List(Of String())
    Private ReadOnly emps As New List(Of String())
    Private ReadOnly unread As New List(Of String())
    Private ReadOnly filesDir As String

    Public Sub New(ByVal dataFile As String, ByVal port As Integer)
        For Each line As String In File.ReadAllLines(dataFile, Encoding.UTF8)
            If line.Trim() = "" OrElse line.StartsWith("#") Then Continue For
            Dim f() As String = line.Split("|"c)
            Select Case f(0)
                Case "company" : company = f
                Case "timeout" : timeout = f(1)
                Case "dept" : depts.Add(f)
                Case "emp" : emps.Add(f)
                Case "msg" : unread.Add(f)
            End Select
        Next
        filesDir = Path.Combine(Path.GetDirectoryName(Path.GetFullPath(dataFile)), "files")
        listener.Prefixes.Add("http://+:" & port & "/")
    End Sub

    Public Sub Start()
        listener.Start()
        Dim t As New Thread(AddressOf Serve)
        t.IsBackground = True
        t.Start()
    End Sub

    Private Sub Serve()
        While listener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = listener.GetContext()
            Catch ex As Exception
                Return
            End Try
            Dim q As Specialized.NameValueCollection = ctx.Request.QueryString
            If ctx.Request.HttpMethod = "POST" Then
                q = HttpUtility.ParseQueryString(New StreamReader(ctx.Request.InputStream).ReadToEnd())
            End If
            Dim page As String = ctx.Request.Url.AbsolutePath
            Dim reply As String = Answer(page, q)
            Dim file As String = Path.Combine(filesDir, Uri.UnescapeDataString(page).TrimStart("/"c))
            Dim body() As Byte
            If reply Is Nothing AndAlso IO.File.Exists(file) Then
                body = IO.File.ReadAllBytes(file)
            Else
                If reply Is Nothing Then ctx.Response.StatusCode = 404 : reply = "Not Found"
                body = New UTF8Encoding(False).GetBytes(reply)
                ctx.Response.ContentType = "text/plain; charset=utf-8"
            End If
            ctx.Response.OutputStream.Write(body, 0, body.Length)
            ctx.Response.Close()
        End While
    End Sub

    ''' <summary>The reply to one request, or Nothing for a page it doesn't have.</summary>
    Private Function Answer(ByVal page As String, ByVal q As Specialized.NameValueCollection) As String
        Select Case page
            Case "/ecs/pages/sysmember.jsp"
                Return "CompanyId=" & company(1) & vbCrLf & "CompanyName=" & company(2)
            Case "/ecs/pages/GetDeptLst.jsp"
                Return Lines(depts)
            Case "/ecs/pages/GetEmpLst.jsp"
                Return Lines(emps.FindAll(Function(e) e(3) = q("deptId")))
            Case "/ecs/pages/Login.jsp"
                Return Login(q("DeptId"), q("EmpId"), q("Password"))
            Case "/ecs/pages/GetMyMessage.jsp"
                Dim mine As List(Of String()) = unread.FindAll(Function(m) m(2) = q("id"))
                If mine.Count = 0 Then Return ""
                Return String.Join("-_-", {mine(0)(1), mine(0)(3), mine(0)(4), If(mine.Count > 1, "1", "0")})
            Case "/ecs/pages/UpdateMyMessage.jsp"
                unread.RemoveAll(Function(m) m(1) = q("msgId") OrElse m(2) = q("empId"))
                Return ""
            Case "/ecs/pages/SysExit.jsp"
                Console.WriteLine("session ended: EmpId=" & q("EmpId") & " DeptId=" & q("DeptId") & " LocalIp=" & q("LocalIp") & " PcNm=" & q("PcNm"))
                Return ""
        End Select
        Return Nothing
    End Function

    ''' <summary>One id=name line per row.</summary>
    Private Shared Function Lines(ByVal rows As List(Of String())) As String
        Return String.Join(vbCrLf, rows.ConvertAll(Function(r) r(1) & "=" & r(2)).ToArray())
    End Function

    Private Function Login(ByVal deptId As String, ByVal empId As String, ByVal password As String) As String
        Dim emp() As String = emps.Find(Function(e) e(1) = empId AndAlso e(3) = deptId)
        If emp Is Nothing Then Return "ERR：员工不存在"
        If emp(4) <> password Then Return "ERR：密码不正确"
        Console.WriteLine("login: EmpId=" & empId & " DeptId=" & deptId)
        Return "SessionId=" & Guid.NewGuid().ToString("N") & vbCrLf & "EmpNm=" & emp(2) & vbCrLf & "DeptNm=" & depts.Find(Function(d) d(1) = deptId)(2) _
               & vbCrLf & "Timeout=" & timeout & vbCrLf & "Etm=" & emp(5)
    End Function
End Class

Module Program
    ''' <summary>EcsServer [data file] [port]: the data file beside the program and port 8080 by default.</summary>
    Sub Main(ByVal args() As String)
        Dim dataFile As String = If(args.Length > 0, args(0), Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ecs-data.txt"))
        Dim port As Integer = If(args.Length > 1, CInt(args(1)), 8080)
        Dim server As New EcsServer(dataFile, port)
        server.Start()
        Console.WriteLine("ECS stand-in listening on port " & port & ", data " & dataFile)
        Thread.Sleep(Timeout.Infinite)
    End Sub
End Module
