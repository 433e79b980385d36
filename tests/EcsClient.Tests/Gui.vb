' Drives the program's own forms as a user would: the server's stand-in on the test data, the message
' loop, and answers to the modal dialogs and message boxes that the program opens.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Gui
    Public Const PORT As String = "18080"
    Private server As EcsServer.EcsServer

    ''' <summary>The program's default forms, its My.Forms.</summary>
    Friend ReadOnly Property Forms() As EcsClient.My.MyProject.MyForms
        Get
            Return EcsClient.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Starts the stand-in once and points SYS.ini at it, as a saved address would.</summary>
    Public Sub UseServer()
        If server Is Nothing Then
            server = New EcsServer.EcsServer(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "test-data.txt"), CInt(PORT))
            server.Start()
        End If
        WriteEcsSetting("SYS", "SYS_IP", "localhost")
        WriteEcsSetting("SYS", "SYS_PORT", PORT)
    End Sub

    ''' <summary>Pumps the message loop until the condition holds or the time runs out.</summary>
    Public Function WaitFor(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        While Not condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
        Return True
    End Function

    ''' <summary>Runs answer, once, on the first open form that fits, from within its own loop.</summary>
    Public Sub WhenShown(ByVal fits As Func(Of Form, Boolean), ByVal answer As Action(Of Form))
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               Dim f As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(x) x.Visible AndAlso fits(x))
                               If f Is Nothing Then Return
                               t.Dispose()
                               answer(f)
                           End Sub
        t.Start()
    End Sub

    ''' <summary>Closes every message box shown until the list is disposed of, and keeps its text.</summary>
    Public Class MessageBoxes
        Inherits List(Of String)
        Implements IDisposable
        Private ReadOnly t As New Timer With {.Interval = 50}

        Public Sub New()
            AddHandler t.Tick, Sub()
                                   For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Visible AndAlso x.GetType().Name = "MessageBoxForm").ToList()
                                       Add(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                                       f.Close()
                                   Next
                               End Sub
            t.Start()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            t.Dispose()
        End Sub
    End Class

    ''' <summary>Starts the login window as the program does, after the saved settings.</summary>
    Public Function StartLogin() As login
        Dim f As login = Forms.login
        f.Show()
        WaitFor(Function() f.ComboEmp.Items.Count > 0, 2000)
        Return f
    End Function

    ''' <summary>Picks the employee by name in the login window, types the password and presses 登录.</summary>
    Public Sub LogIn(ByVal f As login, ByVal deptNm As String, ByVal empNm As String, ByVal password As String)
        f.ComboDept.SelectedIndex = f.ComboDept.FindStringExact(deptNm)
        f.ComboEmp.SelectedIndex = f.ComboEmp.FindStringExact(empNm)
        f.TextPass.Text = password
        f.ButtonLogin.PerformClick()
        Application.DoEvents()
    End Sub

    ''' <summary>Ends what a test opened, as the next start of the program would find it.</summary>
    Public Sub CloseAll()
        Forms.MainFrm = Nothing
        Forms.login = Nothing
        Forms.MessageFrm = Nothing
        Forms.SetIpFrm = Nothing
        Forms.CompKeyFrm = Nothing
        Application.DoEvents()
    End Sub
End Module

''' <summary>A test that drives the program's forms against the stand-in, and closes them after.</summary>
Public MustInherit Class GuiTest
    Implements IDisposable

    Public Sub New()
        UseServer()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CloseAll()
    End Sub
End Class
