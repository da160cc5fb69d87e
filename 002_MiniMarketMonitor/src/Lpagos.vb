''' <summary>
''' Builds a Dpagos from the four values and returns its Insertar_pag result as Object.
''' </summary>
Public Class Lpagos
    Public Function Insertar_pag(ByVal idc As Integer, ByVal idv As Integer, ByVal tot As Double, ByVal fp As Integer)
        Dim d As New Dpagos(idc, idv, tot, fp)
        Return d.Insertar_pag(d)
    End Function
End Class
