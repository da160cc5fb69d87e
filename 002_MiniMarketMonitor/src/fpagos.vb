' Looks up the rec value of a payment method by its id.
Imports MySql.Data.MySqlClient
Module fpagos
    Private totco As Double
    Private totmix As Double
    Public Function recargo(ByVal fp As Integer)
        Dim l As New Lf_pago
        Dim rec As Double
        ' Gives 0 when no reader or row comes back; a DBNull rec makes the conversion to Double
        ' throw.
        Using ra As MySqlDataReader = l.Rec_fp(fp)
            If ra IsNot Nothing Then
                If ra.Read Then
                    rec = ra("rec")
                End If
            End If
        End Using
        Return rec
    End Function

End Module
