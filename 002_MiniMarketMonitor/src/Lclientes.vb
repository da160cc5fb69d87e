''' <summary>
''' Forwards client data to Dclientes. Each method builds a Dclientes from its arguments, with id
''' only for updates, and returns the result of the matching method unchanged as Object.
''' </summary>
Public Class Lclientes
    Public Function Insertar_cli(ByVal nom As String, ByVal tel As String, ByVal hab As Integer)
        Dim d As New Dclientes(nom, tel, hab)
        Return d.Insertar_cli(d)
    End Function
    Public Function Update_cli(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal hab As Integer)
        Dim d As New Dclientes(id, nom, tel, hab)
        Return d.Update_cli(d)
    End Function
End Class
