Public Class TerminalTests
    Inherits Prueba

    Private estadoBusqueda, estadoPrueba As String
    Private duracionBusqueda As TimeSpan

    ''' <summary>
    ''' What the server program's first start leaves, through the same statements it runs: the
    ''' 30-day trial in maceta and the server PC, another computer, in nucleo.
    ''' </summary>
    Private Shared Sub ServidorIniciado()
        Call New Llicencia().Update_licencia("", "")
        Loginp.equipo = "SERVIDOR"
        Call New Llogin().Insertar_cpu("CPU-SERVIDOR")
    End Sub

    ''' <summary>The server program's login: its session row in logueos.</summary>
    Private Shared Sub SesionDelServidor()
        Loginp.id = 1
        Call New Llogin().insert_log()
    End Sub

    ''' <summary>
    ''' Starts the terminal as its exe does, up to Login. Its first-run screen is modal, so a timer
    ''' works it: once the LAN scan is over it types the server's address, tests it and saves it.
    ''' </summary>
    Private Function ArrancarTerminal() As Login
        Loginp.ok = 0
        Dim arranque As DateTime = DateTime.Now
        Dim reloj As New Timer With {.Interval = 100}
        AddHandler reloj.Tick, Sub()
                                   Dim f As Inicio = Esperas.Abierto(Of Inicio)()
                                   If f Is Nothing Then Return
                                   ' Past 20 s the screen is worked anyway, so a scan that hangs fails the test.
                                   Dim terminada As Boolean = f.btnBuscar.Enabled AndAlso f.lblEstado.Text.Contains("encontr")
                                   If Not terminada AndAlso DateTime.Now - arranque < TimeSpan.FromSeconds(20) Then Return
                                   reloj.Stop()
                                   duracionBusqueda = DateTime.Now - arranque
                                   estadoBusqueda = f.lblEstado.Text
                                   f.txtRuta.Text = "127.0.0.1"
                                   f.btnTest.PerformClick()
                                   estadoPrueba = f.lblEstado.Text
                                   f.btnGuardar.PerformClick()
                               End Sub
        reloj.Start()
        Call New SplashForm().Show()
        Esperas.Esperar(Function() Esperas.Abierto(Of Login)() IsNot Nothing)
        reloj.Dispose()
        Return Esperas.Abierto(Of Login)()
    End Function

    Private Shared Function Nucleo(columna As String, id As Integer) As String
        Return Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT " & columna & " FROM nucleo WHERE id=" & id)))
    End Function

    <Fact>
    Public Sub ElPrimerInicioNoHallaServidorEnLaRedGuardaElIngresadoYRegistraLaTerminal()
        ServidorIniciado()
        ArrancarTerminal()
        Assert.Equal("Estado: No se encontró ningún servidor en la red", estadoBusqueda)
        Assert.True(duracionBusqueda < TimeSpan.FromSeconds(10), "La búsqueda tardó " & duracionBusqueda.ToString())
        Assert.Equal("Estado: ¡Conexión Exitosa!", estadoPrueba)

        ' Config now holds the server's address and the started mark, as startc reads them.
        Loginp.pathbd = ""
        Loginp.ini = 0
        Assert.True(New Lstart().inicio())
        Assert.Equal("127.0.0.1", Loginp.pathbd)
        Assert.Equal(1, Loginp.ini)

        ' This PC is in nucleo as an enabled terminal, beside the server.
        Assert.Equal(2L, CLng(BaseDatos.Valor("mback", "SELECT COUNT(*) FROM nucleo")))
        Assert.Equal(Loginp.cpuid, Nucleo("grano", 2))
        Assert.Equal(My.Computer.Name, Nucleo("river", 2))
        Assert.Equal("1", Nucleo("muni", 2))
        Assert.Equal("0", Nucleo("mozo", 2))

        ' A later start goes straight to Login and knows this PC: no second row.
        Esperas.CerrarFormularios()
        estadoBusqueda = Nothing
        ArrancarTerminal()
        Assert.Null(estadoBusqueda)
        Assert.Equal(1, Loginp.hab)
        Assert.Equal(2L, CLng(BaseDatos.Valor("mback", "SELECT COUNT(*) FROM nucleo")))
    End Sub

    <Fact>
    Public Sub ElLoginDeLaTerminalEsperaLaSesionAbiertaDelServidor()
        ServidorIniciado()
        Dim l As Login = ArrancarTerminal()
        l.usertxt.Text = "admin"
        l.passtxt.Text = "1234"
        l.entrar.PerformClick()
        Assert.Equal("El Servidor no ha iniciado sesión o no tiene una caja abierta.", Dialogos.Ultimo())
        Assert.Null(Esperas.Abierto(Of inicio_admin)())

        SesionDelServidor()
        l.usertxt.Text = "admin"
        l.passtxt.Text = "1234"
        l.entrar.PerformClick()
        Esperas.Esperar(Function() Esperas.Abierto(Of inicio_admin)() IsNot Nothing)
    End Sub
End Class
