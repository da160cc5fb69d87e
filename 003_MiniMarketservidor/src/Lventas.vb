''' <summary>
''' Sales go through Dventas: Insertar_ven sends tot, fp and cli, Pago_ven sends an id, and
''' Insertar_cob sends id, fp and tot, each returning the Dventas result.
''' </summary>
Public Class Lventas
    Public Function Insertar_ven(ByVal tot As Double, ByVal fp As Integer, ByVal cli As Integer)
        Dim d As New Dventas(tot, fp, cli)
        Insertar_ven = d.Insertar_ven(d)
    End Function

    Public Function Pago_ven(ByVal id As Integer)
        Dim d As New Dventas(id)
        Pago_ven = d.Pago_ven(d)
    End Function

    Public Function Insertar_cob(ByVal id As Integer, ByVal fp As Integer, ByVal tot As Double)
        Dim d As New Dventas(id, fp, tot)
        Insertar_cob = d.Insertar_cob(d)
    End Function
End Class
