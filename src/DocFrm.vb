''' <summary>
''' Declares the DocFrm form class, which MainFrmTests expects ViewDoc to open.
''' </summary>
Public Class DocFrm

End Class
