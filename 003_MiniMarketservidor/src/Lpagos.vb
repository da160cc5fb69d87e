''' <summary>
''' Inserts a payment by packing its four values into a Dpagos and returning the result of
''' Insertar_pag.
''' </summary>
Public Class Lpagos
    Public Function Insertar_pag(ByVal idc As Integer, ByVal idv As Integer, ByVal tot As Double, ByVal fp As Integer)
        Dim d As New Dpagos(idc, idv, tot, fp)
        Insertar_pag = d.Insertar_pag(d)
    End Function
End Class
