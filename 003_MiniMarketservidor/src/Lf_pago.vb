''' <summary>
''' Each call passes through to Df_pago; the constructor overload picked by argument count carries
''' id, forma and rec, and the result is returned unchanged. The recargo function in fpagos reads
''' the reader returned by Rec_fp.
''' </summary>
Public Class Lf_pago
    Public Function Update_fp(ByVal id As Integer, ByVal forma As String, ByVal rec As Double)
        Dim d As New Df_pago(id, forma, rec)
        Update_fp = d.Update_fp(d)
    End Function
    Public Function Insertar_fp(ByVal forma As String, ByVal rec As Double)
        Dim f As New Df_pago(forma, rec)
        Insertar_fp = f.Insertar_fp(f)
    End Function
    Public Function Rec_fp(ByVal id As Integer)
        Dim r As New Df_pago(id)
        Rec_fp = r.Rec_fp(r)
    End Function
End Class
