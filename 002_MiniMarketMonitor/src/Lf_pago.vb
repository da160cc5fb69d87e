''' <summary>
''' Forwards calls to Df_pago, picking the overload by argument list: id, forma and rec to update,
''' forma and rec to insert, and id alone for Rec_fp, whose result recargo reads as a
''' MySqlDataReader.
''' </summary>
Public Class Lf_pago
    Public Function Update_fp(ByVal id As Integer, ByVal forma As String, ByVal rec As Double)
        Dim f As New Df_pago(id, forma, rec)
        Return f.Update_fp(f)
    End Function
    Public Function Insertar_fp(ByVal forma As String, ByVal rec As Double)
        Dim f As New Df_pago(forma, rec)
        Return f.Insertar_fp(f)
    End Function
    Public Function Rec_fp(ByVal id As Integer)
        Dim f As New Df_pago(id)
        Return f.Rec_fp(f)
    End Function
End Class
