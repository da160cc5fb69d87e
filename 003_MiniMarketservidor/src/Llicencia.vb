''' <summary>
''' Each function builds a Dlicencia with the constructor overload matching its arguments and
''' returns the result of the same-named Dlicencia method called with that instance. Overloads are
''' chosen by parameter type, so setup_ema's Integer, t_caja's Double and setup_blz's two Integers
''' reach different constructors.
''' </summary>
Public Class Llicencia
    Public Function ultart()
        Dim dl As New Dlicencia
        ultart = dl.ultart(dl)
    End Function
    Public Function Update_licencia(ByVal ser As String, ByVal pin As String)
        Dim dl As New Dlicencia(ser, pin)
        Update_licencia = dl.Update_licencia(dl)
    End Function

    Public Function setup(ByVal imp As Integer, ByVal nimp As String)
        Dim sl As New Dlicencia(imp, nimp)
        setup = sl.setup(sl)
    End Function

    Public Function setup_ema(ByVal ema As Integer)
        Dim sm As New Dlicencia(ema)
        setup_ema = sm.setup_ema(sm)
    End Function
    Public Function t_caja(ByVal tot As Double)
        Dim tl As New Dlicencia(tot)
        t_caja = tl.t_caja(tl)
    End Function
    Public Function setup_blz(ByVal blz As integer, ByVal pre As integer)
        Dim sl As New Dlicencia(blz,pre)
        setup_blz = sl.setup_blz(sl)
    End Function


End Class
