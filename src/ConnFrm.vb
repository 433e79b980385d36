''' <summary>
''' Declares the ConnFrm form class without adding any members or handlers.
''' </summary>
Public Class ConnFrm

End Class
