''' <summary>
''' Starts the program through IniciarPrograma and checks what the first start writes to mback and
''' Loginp, then drives the Login screen with a wrong and a right password.
''' </summary>
Public Class InicioTests
    Inherits Prueba

    <Fact>
    Public Sub ElPrimerInicioEscribeLaPruebaRegistraElServidorYAbreLogin()
        IniciarPrograma()
        Dim metro As String = Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT metro FROM maceta WHERE id=1")))
        ' The first start writes metro, encrypted, as today plus 30 days in dd/MM/yyyy form.
        Assert.Equal(Date.Today.AddDays(30).ToString("dd/MM/yyyy"), metro)
        Assert.Equal("1", Funciones.Descifrar(CStr(BaseDatos.Valor("mback", "SELECT mozo FROM nucleo"))))
        Assert.Equal(1, Loginp.serverok)
    End Sub

    <Fact>
    Public Sub LoginAceptaAlAdministradorYRechazaUnaClaveErronea()
        Dim l As Login = IniciarPrograma()
        l.usertxt.Text = "admin"
        l.passtxt.Text = "mala"
        l.entrar.PerformClick()
        Assert.StartsWith("Usuario o contraseña incorrectos", l.Label1.Text)

        l.usertxt.Text = "admin"
        l.passtxt.Text = "1234"
        l.entrar.PerformClick()
        ' A right login opens inicio_admin, which is waited for before counting the single open
        ' logueos row.
        Esperas.Esperar(Function() Esperas.Abierto(Of inicio_admin)() IsNot Nothing)
        Assert.Equal(1L, CLng(BaseDatos.Valor("Marketdb", "SELECT COUNT(*) FROM logueos WHERE cerrado=0")))
    End Sub
End Class
