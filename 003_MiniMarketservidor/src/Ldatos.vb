''' <summary>
''' Each method forwards to the Ddatos method of the same name, passing a Ddatos built from its
''' arguments. Update_dat and new_dat take the same five values, Update_arca uses a seven-value
''' constructor and Update_tex a three-value one. Both Selec methods use an empty instance. Results
''' come back untyped, as Object, exactly as Ddatos returns them.
''' </summary>
Public Class Ldatos
    Public Function Update_dat(ByVal nom As String, ByVal dir As String, ByVal ciu As String, ByVal cat As String, ByVal ema As String)
        Dim d As New Ddatos(nom, dir, ciu, cat, ema)
        Update_dat = d.Update_dat(d)
    End Function
    Public Function new_dat(ByVal nom As String, ByVal dir As String, ByVal ciu As String, ByVal cat As String, ByVal ema As String)
        Dim d As New Ddatos(nom, dir, ciu, cat, ema)
        new_dat = d.new_dat(d)
    End Function
    Public Function Selec_dat()
        Dim d As New Ddatos
        Selec_dat = d.Selec_dat(d)
    End Function
    Public Function Selec_arca()
        Dim d As New Ddatos
        Selec_arca = d.Selec_arca(d)
    End Function
    Public Function Update_arca(ByVal cer As String, ByVal pas As String, ByVal ser As String, ByVal cui As String, ByVal pv As Integer, ByVal tc As Integer, ByVal con As Integer)
        Dim d As New Ddatos(cer, pas, ser, cui, pv, tc, con)
        Update_arca = d.Update_arca(d)
    End Function
    Public Function Update_tex(ByVal txt1 As String, ByVal txt2 As String, ByVal txt3 As String)
        Dim d As New Ddatos(txt1, txt2, txt3)
        Update_tex = d.Update_tex(d)
    End Function

End Class
