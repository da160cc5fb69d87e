Public Class OrdernarTotal

    Public delimitador As Char() = " "
    Public Sub Ordenartot(delimit As Char)
        delimitador = New Char() {delimit}
    End Sub

    Public Function ObtenerTotalNombre(ByVal totalItem As String) As String
        Dim pos As Integer = totalItem.LastIndexOfAny(delimitador)
        Dim res As String = If(pos < 0, totalItem, totalItem.Substring(0, pos))
        Return res
    End Function

    Public Function ObtenerTotalCantidad(ByVal totalItem As String) As String
        Dim res As String = totalItem.Substring(totalItem.LastIndexOfAny(delimitador) + 1)
        Return res
    End Function

    Public Function GenerarTotal(ByVal totalName As String, ByVal price As String) As String
        Dim res As String = totalName & delimitador(0) & price
        Return res
    End Function

End Class
