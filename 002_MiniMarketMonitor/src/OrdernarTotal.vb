''' <summary>
''' Splits and joins strings of the form name, delimiter, amount at the last delimiter. The
''' delimiter defaults to a space and changes only when Ordenartot is called.
''' </summary>
Public Class OrdernarTotal

    Public delimitador As Char() = " "
    Public Sub Ordenartot(delimit As Char)
        delimitador = New Char() {delimit}
    End Sub

    Public Function ObtenerTotalNombre(ByVal totalItem As String) As String
        Dim pos As Integer = totalItem.LastIndexOfAny(delimitador)
        Return If(pos < 0, totalItem, totalItem.Substring(0, pos))
    End Function

    Public Function ObtenerTotalCantidad(ByVal totalItem As String) As String
        ' With no delimiter present the index is -1, so the whole string is returned as the
        ' amount.
        Return totalItem.Substring(totalItem.LastIndexOfAny(delimitador) + 1)
    End Function

    Public Function GenerarTotal(ByVal totalName As String, ByVal price As String) As String
        Return totalName & delimitador(0) & price
    End Function

End Class
