''' <summary>
''' What every test class starts and ends with: both databases, Config and Loginp as on a new
''' install, message boxes closed as they come, and the forms a test left open closed after it.
''' </summary>
Public MustInherit Class Prueba
    Implements IDisposable

    Protected Sub New()
        BaseDatos.Reiniciar()
        Dialogos.Vigilar()
    End Sub

    ''' <summary>
    ''' Starts the program as its exe does (SplashForm) and returns the Login it opens, or Nothing
    ''' when start-up ends without one.
    ''' </summary>
    Protected Shared Function IniciarPrograma() As Login
        Loginp.ok = 0
        Loginp.serverok = 0
        Dim s As New SplashForm
        s.Show()
        Esperas.Esperar(Function() s.IsDisposed OrElse Esperas.Abierto(Of Login)() IsNot Nothing)
        Return Esperas.Abierto(Of Login)()
    End Function

    ''' <summary>Starts the program, logs in as the user given and returns the main window.</summary>
    Protected Shared Function EntrarComo(usuario As String, clave As String) As inicio_admin
        Dim l As Login = IniciarPrograma()
        l.usertxt.Text = usuario
        l.passtxt.Text = clave
        l.entrar.PerformClick()
        Esperas.Esperar(Function() Esperas.Abierto(Of inicio_admin)() IsNot Nothing)
        Return Esperas.Abierto(Of inicio_admin)()
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Esperas.CerrarFormularios()
    End Sub
End Class
