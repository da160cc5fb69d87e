''' <summary>
''' Each method packs its arguments into a Dclientes, with Update_cli adding the id, and returns the
''' result of that object's same-named call.
''' </summary>
Public Class Lclientes
    Public Function Insertar_cli(ByVal nom As String, ByVal tel As String, ByVal hab As Integer)
        Dim d As New Dclientes(nom, tel, hab)
        Insertar_cli = d.Insertar_cli(d)
    End Function
    Public Function Update_cli(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal hab As Integer)
        Dim d As New Dclientes(id, nom, tel, hab)
        Update_cli = d.Update_cli(d)
    End Function
End Class
