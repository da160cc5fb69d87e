''' <summary>
''' Forwards ultart, licencia, setup and t_caja calls to Dlicencia. Each method picks a constructor
''' overload by its argument types and returns the Dlicencia result unchanged.
''' </summary>
Public Class Llicencia
    Public Function ultart()
        Dim l As New Dlicencia
        Return l.ultart(l)
    End Function
    Public Function Update_licencia(ByVal ser As String, ByVal pin As String)
        Dim l As New Dlicencia(ser, pin)
        Return l.Update_licencia(l)
    End Function
    Public Function setup(ByVal imp As Integer, ByVal nimp As String)
        Dim l As New Dlicencia(imp, nimp)
        Return l.setup(l)
    End Function
    Public Function setup_ema(ByVal ema As Integer)
        Dim l As New Dlicencia(ema)
        Return l.setup_ema(l)
    End Function
    ''' <summary>
    ''' t_caja passes a Double, which selects a different one-argument Dlicencia overload than the
    ''' Integer used by setup_ema.
    ''' </summary>
    Public Function t_caja(ByVal tot As Double)
        Dim l As New Dlicencia(tot)
        Return l.t_caja(l)
    End Function
    Public Function setup_blz(ByVal blz As Integer, ByVal pre As Integer)
        Dim l As New Dlicencia(blz, pre)
        Return l.setup_blz(l)
    End Function
End Class
