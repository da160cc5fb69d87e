''' <summary>
''' Forwards data, arca and text calls to Ddatos. Each method builds a Ddatos with the overload
''' matching its arguments and calls the same-named method, passing the instance itself. It returns
''' that result as Object.
''' </summary>
Public Class Ldatos
    Public Function Update_dat(ByVal nom As String, ByVal dir As String, ByVal ciu As String, ByVal cat As String, ByVal ema As String)
        Dim d As New Ddatos(nom, dir, ciu, cat, ema)
        Return d.Update_dat(d)
    End Function
    ''' <summary>
    ''' new_dat and Update_dat build identical Ddatos objects; only the Ddatos method they call
    ''' differs.
    ''' </summary>
    Public Function new_dat(ByVal nom As String, ByVal dir As String, ByVal ciu As String, ByVal cat As String, ByVal ema As String)
        Dim d As New Ddatos(nom, dir, ciu, cat, ema)
        Return d.new_dat(d)
    End Function
    Public Function Selec_dat()
        Dim d As New Ddatos()
        Return d.Selec_dat(d)
    End Function
    Public Function Selec_arca()
        Dim d As New Ddatos()
        Return d.Selec_arca(d)
    End Function
    Public Function Update_arca(ByVal cer As String, ByVal pas As String, ByVal ser As String, ByVal cui As String, ByVal pv As Integer, ByVal tc As Integer, ByVal con As Integer)
        Dim d As New Ddatos(cer, pas, ser, cui, pv, tc, con)
        Return d.Update_arca(d)
    End Function
    Public Function Update_tex(ByVal txt1 As String, ByVal txt2 As String, ByVal txt3 As String)
        Dim d As New Ddatos(txt1, txt2, txt3)
        Return d.Update_tex(d)
    End Function
End Class
