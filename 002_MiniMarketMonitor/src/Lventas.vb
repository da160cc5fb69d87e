''' <summary>
''' Builds a Dventas per call and returns its result as Object. Insertar_ven passes Double, Integer,
''' Integer while Insertar_cob passes Integer, Integer, Double, so the type order picks the
''' overload.
''' </summary>
Public Class Lventas
    Public Function Insertar_ven(ByVal tot As Double, ByVal fp As Integer, ByVal cli As Integer)
        Dim v As New Dventas(tot, fp, cli)
        Return v.Insertar_ven(v)
    End Function
    Public Function Pago_ven(ByVal id As Integer)
        Dim v As New Dventas(id)
        Return v.Pago_ven(v)
    End Function
    Public Function Insertar_cob(ByVal id As Integer, ByVal fp As Integer, ByVal tot As Double)
        Dim v As New Dventas(id, fp, tot)
        Return v.Insertar_cob(v)
    End Function
End Class
