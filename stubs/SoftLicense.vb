' Stand-in for the licensing component, which can't be had here. It always refuses, so the
' program runs unregistered: the report says UNREGISTERED and lists ten calls at most.
Public Class SoftLicense
    Public Function IsValid(ByVal productId As Integer, ByVal nbx As SollaRio.NBX) As Boolean
        Return False
    End Function
End Class
