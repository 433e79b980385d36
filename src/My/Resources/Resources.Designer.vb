Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  返回此类使用的缓存的 ResourceManager 实例。
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("EcsClient.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  使用此强类型资源类，为所有资源查找
        '  重写当前线程的 CurrentUICulture 属性。
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property _1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property _327() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("327", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property _exit() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("exit", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property bk() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("bk", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property Conn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Conn", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property eas001() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("eas001", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs101() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs101", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs102() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs102", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs103() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs103", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs104() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs104", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs105() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs105", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs106() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs106", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs201() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs201", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs202() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs202", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs204() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs204", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs205() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs205", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs206() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs206", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs207() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs207", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs901() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs901", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs902() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs902", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property ecs903() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecs903", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property etm() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("etm", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property etm31x() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("etm31x", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property etm32x() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("etm32x", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property etm33x() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("etm33x", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property GArrow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("GArrow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property go() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("go", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property m301() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m301", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property m302() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m302", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property m303() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m303", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property m304() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m304", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property m3041() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("m3041", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property message() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("message", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property messageClose() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messageClose", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property messageKnow() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("messageKnow", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property rep01() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rep01", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property rep09() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("rep09", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property toolbar() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("toolbar", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property waiting() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("waiting", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property Zoom1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zoom1", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  查找 System.Drawing.Bitmap 类型的本地化资源。
        '</summary>
        Friend ReadOnly Property Zoom2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Zoom2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
