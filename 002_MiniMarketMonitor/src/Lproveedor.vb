''' <summary>
''' Builds a Dproveedores from the five fields, with id first only for updates, and returns the
''' result of its same-named method unchanged as Object.
''' </summary>
Public Class Lproveedor
    Public Function Insertar_prov(ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String, ByVal com As String)
        Dim d As New Dproveedores(nom, tel, con, cel, com)
        Return d.Insertar_prov(d)
    End Function

    Public Function Update_prov(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String, ByVal com As String)
        Dim d As New Dproveedores(id, nom, tel, con, cel, com)
        Return d.Update_prov(d)
    End Function
End Class
