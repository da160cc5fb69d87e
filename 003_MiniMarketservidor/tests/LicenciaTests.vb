''' <summary>
''' Checks how Lstart reads Config and maceta into the shared Loginp fields, and how a refused
''' licence-server query is counted in intentos. The first test runs inicio and Licencia before and
''' after Dlicencia.iniciado, so the trial is written once and then read back. The second logs in
''' through the real Login screen and then calls ValidarPaseDiario directly.
''' </summary>
Public Class LicenciaTests
    Inherits Prueba

    Private Shared Function Maceta(columna As String) As String
        Return Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT " & columna & " FROM maceta WHERE id=1")))
    End Function

    <Fact>
    Public Sub StartcLeeConfigYMacetaYEscribeLaPruebaSoloMientrasNoSeInicio()
        Dim emp As New Lstart
        ' On a fresh install inicio returns True with ini 0, no database path, printing off (imp
        ' 0) and nimp "no".
        Assert.True(emp.inicio())
        Assert.Equal(0, Loginp.ini)
        Assert.Equal("", Loginp.pathbd)
        Assert.Equal(0, Loginp.imp)
        Assert.Equal("no", Loginp.nimp)

        ' Before the start is marked, Licencia writes the series it picks into lucky and the trial
        ' end into metro.
        Assert.Equal(0, emp.Licencia())
        Assert.Equal("3.501", Loginp.ver)
        Assert.Equal(3, Loginp.lic)
        Assert.Equal(0, Loginp.fin)
        Assert.Equal(0, Loginp.ema)
        Assert.Equal(0.0, Loginp.caja)
        Assert.Equal(0, Loginp.serverok)
        Dim serie As String = Loginp.ser
        Assert.NotEqual("", serie)
        Assert.Equal(serie, Maceta("lucky"))
        Assert.Equal(Date.Today.AddDays(30).ToString("dd/MM/yyyy"), Maceta("metro"))

        ' Once Config is marked started the trial is read back, not written again.
        Assert.True(New Dlicencia().iniciado())
        ' Cleared so the second Licencia has to fill them again from maceta.
        Loginp.ser = ""
        Loginp.vence = Date.MinValue
        Assert.True(emp.inicio())
        Assert.Equal(1, Loginp.ini)
        emp.Licencia()
        Assert.Equal(serie, Loginp.ser)
        Assert.Equal(Date.Today.AddDays(30), Loginp.vence)
        Assert.Equal(Maceta("arbol"), Loginp.pin)
    End Sub

    <Fact>
    Public Sub LaConsultaRechazadaAlServidorDeLicenciasCuentaUnIntentoQueNoSeRepiteAntesDeTresHoras()
        IniciarPrograma()
        ' Starting the program alone records no try; the query comes with the login.
        Assert.Equal(0L, CLng(BaseDatos.Valor("mback", "SELECT COUNT(*) FROM intentos")))

        Dim l As Login = Esperas.Abierto(Of Login)()
        l.usertxt.Text = "admin"
        l.passtxt.Text = "1234"
        Dialogos.Vistos.Clear()
        l.entrar.PerformClick()
        Esperas.Esperar(Function() Esperas.Abierto(Of inicio_admin)() IsNot Nothing)
        Assert.Contains(Dialogos.Vistos, Function(t) t.StartsWith("Error al consultar servidor"))
        ' The refused query stores the count 1, encrypted.
        Assert.Equal("1", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT intentos FROM intentos"))))

        ' Within three hours of that try the daily pass lets the server in without a new one.
        Dialogos.Vistos.Clear()
        ' Within three hours of that try the pass is accepted with no dialog, and the count stays
        ' at 1.
        Assert.True(New Dlicencia().ValidarPaseDiario(Loginp.cpuid))
        Assert.Empty(Dialogos.Vistos)
        Assert.Equal("1", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT intentos FROM intentos"))))
    End Sub
End Class
