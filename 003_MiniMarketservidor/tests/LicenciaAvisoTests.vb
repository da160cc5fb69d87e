' Start-up behind the licence checks: the trial, the online pass and the server row. Every run
' starts from the first start's own trial and server row; the licence server refuses (no
' cloud-ca.pem), as it does for every run.
Public Class LicenciaAvisoTests
    Inherits Prueba

    ' Starts the program and lets it run until it shows Login or closes the splash.
    Private Shared Function Arrancar() As Login
        Dim l As Login = IniciarPrograma()
        If l IsNot Nothing Then l.Close()
        Return l
    End Function

    Private Shared Sub GuardarEnMaceta(columna As String, valor As String)
        Dim c As New Conect
        c.Conecta()
        Using cmd As New MySqlCommand("UPDATE maceta SET " & columna & "=@v WHERE id=1", Conect.conn)
            cmd.Parameters.AddWithValue("@v", Funciones.Cifrar(valor))
            cmd.ExecuteNonQuery()
        End Using
        c.Dcon()
    End Sub

    ' A trial that ended yesterday, written as Dlicencia.Update_licencia writes metro, on a system
    ' that the first-run screens marked as started.
    Private Shared Sub PruebaVencida()
        Arrancar()
        Call New Dlicencia().iniciado()
        GuardarEnMaceta("metro", Date.Today.AddDays(-1).ToString("dd/MM/yyyy"))
    End Sub

    <Fact>
    Public Sub UnaPruebaVencidaLlevaAAvisoYActivationFormRechazaUnCodigoInventado()
        PruebaVencida()
        Dim lucky As Object = BaseDatos.Valor("mback", "SELECT lucky FROM maceta WHERE id=1")

        Using usuario As New Activacion("ABCD-1234-EFGH-5678")
            Assert.Null(Arrancar())
            Assert.Contains("HA CADUCADO", usuario.AvisoTexto)
        End Using
        Assert.Contains("Código de activación inválido", Dialogos.Ultimo())
        Assert.Equal(lucky, BaseDatos.Valor("mback", "SELECT lucky FROM maceta WHERE id=1"))
        Assert.Equal("0", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT canasto FROM maceta WHERE id=1"))))
    End Sub

    <Fact>
    Public Sub SinServidorDeLicenciasSigueHastaElLimiteDeFallosYLuegoNoArranca()
        Arrancar()
        Dim lic As New Dlicencia
        Dim intentos As Integer, fecha As String = Nothing

        Assert.NotNull(Arrancar())
        lic.ObtenerIntentos(intentos, fecha)
        Assert.Equal(1, intentos)

        ' The fourth failure, written by the program three hours and more ago.
        lic.RegistrarFallo(4, Date.Now.AddHours(-4).ToString("yyyy-MM-dd HH:mm:ss"))
        Assert.Null(Arrancar())
        lic.ObtenerIntentos(intentos, fecha)
        Assert.Equal(5, intentos)
        Assert.Contains("límite de 5 intentos", Dialogos.Ultimo())
    End Sub

    ' Within three hours of a failure the licence server is not asked and the count stays; a
    ' failure dated after the clock refuses the start without counting.
    <Fact>
    Public Sub DentroDeTresHorasNoCuentaYUnRelojAtrasadoNiegaElArranque()
        Arrancar()
        Call New Dlicencia().iniciado()
        Dim lic As New Dlicencia
        Dim intentos As Integer, fecha As String = Nothing

        lic.RegistrarFallo(2, Date.Now.AddHours(-1).ToString("yyyy-MM-dd HH:mm:ss"))
        Dialogos.Vistos.Clear()
        Assert.NotNull(Arrancar())
        Assert.DoesNotContain(Dialogos.Vistos, Function(t) t.Contains("cloud-ca.pem"))
        lic.ObtenerIntentos(intentos, fecha)
        Assert.Equal(2, intentos)

        lic.RegistrarFallo(2, Date.Now.AddDays(1).ToString("yyyy-MM-dd HH:mm:ss"))
        Assert.Null(Arrancar())
        Assert.Contains(Dialogos.Vistos, Function(t) t.Contains("reloj alterado"))
        lic.ObtenerIntentos(intentos, fecha)
        Assert.Equal(2, intentos)
    End Sub

    <Fact>
    Public Sub OtroServidorEnNucleoOfreceElReemplazoQueFallaYCierra()
        Loginp.equipo = "OTRA-PC"
        Call New Llogin().Insertar_cpu("OTRA-CPU")
        Dialogos.Respuestas("¿Desea realizar el reemplazo de servidor") = DialogResult.Yes

        Assert.Null(Arrancar())
        Assert.Contains(Dialogos.Vistos, Function(t) t.Contains("Error al reemplazar el servidor"))
        Assert.Equal(1L, CLng(BaseDatos.Valor("mback", "SELECT COUNT(*) FROM nucleo")))
        Assert.Equal("OTRA-CPU", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT grano FROM nucleo"))))
    End Sub
End Class
