Imports System.IO

Public Class AsistenteTests
    Inherits Prueba

    ' The powershell stand-in records each script ConfigurarRedLocal gives it in this file.
    Private ReadOnly registroPowershell As String = Path.Combine(Path.GetTempPath(), "mm-ps-" & Guid.NewGuid().ToString("N") & ".log")

    Public Sub New()
        Environment.SetEnvironmentVariable("MM_PS_LOG", registroPowershell)
    End Sub

    Public Overrides Sub Dispose()
        MyBase.Dispose()
        Environment.SetEnvironmentVariable("MM_PS_LOG", Nothing)
        File.Delete(registroPowershell)
    End Sub

    ''' <summary>Starts the program as its exe does, logs in and returns the main window.</summary>
    Private Shared Function Entrar(usuario As String, clave As String) As inicio_admin
        Esperas.CerrarFormularios()
        Return EntrarComo(usuario, clave)
    End Function

    <Fact>
    Public Sub ElAsistenteGuardaComercioYAdministradorYElSegundoInicioNoLoMuestra()
        Dim principal As inicio_admin = Entrar("admin", "1234")
        Assert.True(File.Exists(registroPowershell))
        Dim asistente As Inicio = Assert.IsType(Of Inicio)(principal.contenedor.Controls(0))

        asistente.nom.Text = "Almacén Prueba"
        asistente.dire.Text = "Calle 1 234"
        asistente.ciu.Text = "Rosario, Santa Fe"
        asistente.fiscal.Text = "Responsable Inscripto 30-11111111-1"
        asistente.email.Text = "tienda@example.com"
        asistente.editar.PerformClick()
        asistente.Nombre.Text = "Ana María López"
        asistente.telfono.Text = "3415551234"
        asistente.direccion.Text = "Calle 2 55"
        asistente.ciudad.Text = "Rosario"
        asistente.ususario.Text = "ana"
        asistente.TextBox2.Text = "4321"
        asistente.Button1.PerformClick()
        asistente.Button2.PerformClick()

        Assert.IsType(Of Ventas)(principal.contenedor.Controls(0))
        Assert.Equal("Almacén Prueba", BaseDatos.Valor("Marketdb", "SELECT nom FROM datos WHERE Id=1"))
        Assert.Equal("Responsable Inscripto 30-11111111-1", BaseDatos.Valor("Marketdb", "SELECT cat FROM datos WHERE Id=1"))
        Assert.Equal("Ana María López", BaseDatos.Valor("mback", "SELECT nom FROM vendedores WHERE Id=1"))
        Assert.Equal("ana", BaseDatos.Valor("mback", "SELECT usua FROM vendedores WHERE Id=1"))
        Assert.Equal("4321", BaseDatos.Valor("mback", "SELECT passw FROM vendedores WHERE Id=1"))
        Assert.Equal(1, CInt(BaseDatos.Valor("mback", "SELECT nivel FROM vendedores WHERE Id=1")))

        ' Second start: Config says started, so no network setup, no new trial and no wizard.
        File.Delete(registroPowershell)
        Dim prueba As Object = BaseDatos.Valor("mback", "SELECT lucky FROM maceta WHERE id=1")
        principal = Entrar("ana", "4321")
        Assert.Equal(1, Loginp.ini)
        Assert.False(File.Exists(registroPowershell))
        Assert.Equal(prueba, BaseDatos.Valor("mback", "SELECT lucky FROM maceta WHERE id=1"))
        Assert.IsType(Of Ventas)(principal.contenedor.Controls(0))
    End Sub
End Class
