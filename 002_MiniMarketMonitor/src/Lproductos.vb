''' <summary>
''' Builds a Dproductos from the seven line values and returns its Insertar_pro result unchanged, as
''' Object.
''' </summary>
Public Class Lproductos
    Public Function Insertar_pro(ByVal idv As Integer, ByVal art As String, ByVal can As Integer, ByVal des As String, ByVal pre As Double, ByVal imp As Double, ByVal idf As Integer)
        Dim d As New Dproductos(idv, art, can, des, pre, imp, idf)
        Return d.Insertar_pro(d)
    End Function
End Class
