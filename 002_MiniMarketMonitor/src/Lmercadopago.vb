' Wraps MercadoPago calls for configuration, cajas, equipo and caja records. Each method builds a
' MercadoPago with the constructor overload matching its arguments and calls the same-named
' method, passing the instance itself. The If test converts that result to Boolean, so callers
' always get True or False, returned as Object.
Imports AspNetCore.Reporting
Imports MiniMarket_Monitor.MercadoPago
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Converters
Public Class Lmercadopago
    Public Function Mp_conf()
        Dim mp As New MercadoPago
        If mp.Mp_conf(mp) Then
            Return True
        Else
            Return False
        End If

    End Function
    ''' <summary>
    ''' An Integer caja selects a different MercadoPago overload from the String caja of Elige_caja
    ''' and the String equipo of Mp_equipo.
    ''' </summary>
    Public Function Mp_cajas(ByVal caja As Integer)
        Dim mp As New MercadoPago(caja)
        If mp.Mp_cajas(mp) Then
            Return True
        Else
            Return False
        End If

    End Function
    Public Function Mp_equipo(ByVal equ As String)
        Dim mp As New MercadoPago(equ)
        If mp.Mp_equipo(mp) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Insert_caja(ByVal caja As String, ByVal store As String, ByVal ext As String, ByVal post As String, ByVal qr As String)
        Dim mp As New MercadoPago(caja, store, ext, post, qr)
        If mp.Insert_caja(mp) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Update_caja(ByVal id As Integer, ByVal caja As String, ByVal store As String, ByVal ext As String, ByVal post As String, ByVal qr As String)
        Dim mp As New MercadoPago(id, caja, store, ext, post, qr)
        If mp.Update_caja(mp) Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' modo is the only Boolean argument; together with the three Strings it picks the
    ''' four-parameter MercadoPago overload.
    ''' </summary>
    Public Function Update_mp(ByVal token As String, ByVal user As String, ByVal cli As String, ByVal modo As Boolean)
        Dim mp As New MercadoPago(token, user, cli, modo)
        If mp.Update_mp(mp) Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function Elige_caja(ByVal caja As String)
        Dim mp As New MercadoPago(caja)
        If mp.Elige_caja(mp) Then
            Return True
        Else
            Return False
        End If
    End Function
End Class
