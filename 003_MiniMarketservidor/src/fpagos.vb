' Looks up a payment method's rec value by id through Lf_pago.Rec_fp, returning 0 when the reader
' is Nothing or yields no row.
Imports MySql.Data
Imports MySql.Data.MySqlClient
Imports System.Data.OleDb

Module fpagos
    Private totco As Double
    Private totmix As Double

    Function recargo(ByVal fp As Integer)
        Dim lf As New Lf_pago
        Dim rec As Double
        Using f As MySqlDataReader = lf.Rec_fp(fp)
            If Not f Is Nothing AndAlso f.Read Then
                rec = f("rec")
            End If
        End Using
        recargo = rec
    End Function

End Module
