''' <summary>
''' Passes a sale line's seven values to a Dproductos and returns whatever its Insertar_pro returns.
''' </summary>
Public Class Lproductos
    Public Function Insertar_pro(ByVal idv As Integer, ByVal art As String, ByVal can As Integer, ByVal des As String, ByVal pre As Double, ByVal imp As Double, ByVal idf As Integer)
        Dim d As New Dproductos(idv, art, can, des, pre, imp, idf)
        Insertar_pro = d.Insertar_pro(d)
    End Function
End Class
