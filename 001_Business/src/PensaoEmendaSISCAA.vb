''' <summary>
''' Carries one integer Status value; there is no other state or logic.
''' </summary>
Public Class PensaoEmendaSISCAA
    Public Property Status As Integer
End Class
