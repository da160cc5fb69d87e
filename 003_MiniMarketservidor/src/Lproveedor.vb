''' <summary>
''' Wraps supplier fields in a Dproveedores object and hands that object to its own Insertar_prov or
''' Update_prov, passing back that call's result.
''' </summary>
Public Class Lproveedor
    ''' <summary>
    ''' Insert and update differ only by the leading id.
    ''' </summary>
    Public Function Insertar_prov(ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String, ByVal com As String)
        Dim d As New Dproveedores(nom, tel, con, cel, com)
        ' Assigning to the function name sets the return value; with no As clause, the caller
        ' receives it as Object.
        Insertar_prov = d.Insertar_prov(d)
    End Function
    Public Function Update_prov(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String, ByVal com As String)
        Dim d As New Dproveedores(id, nom, tel, con, cel, com)
        Update_prov = d.Update_prov(d)
    End Function

End Class
