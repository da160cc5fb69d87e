''' <summary>
''' Mercado Pago settings and caja records pass through here to the MercadoPago class. Each function
''' builds a MercadoPago from its arguments and calls the same-named method with it. The If ... Then
''' Return True Else Return False form turns whatever that call returns into a Boolean. Mp_equipo
''' and Elige_caja both use the one-string constructor while Mp_cajas passes an Integer, so the
''' overload chosen depends on argument type.
''' </summary>
Public Class Lmercadopago
    Public Function Mp_conf()
        Dim d As New MercadoPago
        If d.Mp_conf(d) Then Return True Else Return False
    End Function
    Public Function Mp_cajas(ByVal caja As Integer)
        Dim d As New MercadoPago(caja)
        If d.Mp_cajas(d) Then Return True Else Return False
    End Function
    Public Function Mp_equipo(ByVal equ As String)
        Dim d As New MercadoPago(equ)
        If d.Mp_equipo(d) Then Return True Else Return False
    End Function
    Public Function Insert_caja(ByVal caja As String, ByVal store As String, ByVal ext As String, ByVal post As String, ByVal qr As String)
        Dim d As New MercadoPago(caja, store, ext, post, qr)
        If d.Insert_caja(d) Then Return True Else Return False
    End Function
    Public Function Update_caja(ByVal id As Integer, ByVal caja As String, ByVal store As String, ByVal ext As String, ByVal post As String, ByVal qr As String)
        Dim d As New MercadoPago(id, caja, store, ext, post, qr)
        If d.Update_caja(d) Then Return True Else Return False
    End Function
    Public Function Update_mp(ByVal token As String, ByVal user As String, ByVal cli As String, ByVal modo As Boolean)
        Dim d As New MercadoPago(token, user, cli, modo)
        If d.Update_mp(d) Then Return True Else Return False
    End Function
    Public Function Elige_caja(ByVal caja As String)
        Dim d As New MercadoPago(caja)
        If d.Elige_caja(d) Then Return True Else Return False
    End Function
End Class
