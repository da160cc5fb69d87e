Imports System.Reflection
Imports System.Runtime.ExceptionServices

''' <summary>
''' Opens a shift as a login leaves it (Loginp filled, a logueos row through Llogin.insert_log)
''' and shows the main window; stocks articles and customers through the program's data classes;
''' gives controls the key, focus and mouse events a user gives them; rings up sales on Ventas.
''' </summary>
Public Module Turno
    Public Function Abrir() As inicio_admin
        Loginp.id = 1
        Loginp.nombre = "Administrador"
        Loginp.nivel = 1
        Loginp.ini = 1
        Loginp.imp = 0
        Loginp.ema = 0
        Loginp.caja = 0
        Call New Llogin().insert_log()
        Dim m As New inicio_admin
        m.Show()
        Dialogos.Vistos.Clear()
        Return m
    End Function

    ''' <summary>The form the main window holds in contenedor (what the last menu item opened).</summary>
    Public Function Pantalla(Of T As Form)(m As inicio_admin) As T
        Return DirectCast(m.contenedor.Tag, T)
    End Function

    Public Sub Articulo(cod As String, des As String, pvp As Double, stock As Double)
        Call New Larticulos().Insertar_art(cod, des, 0, 0, 0, 0, 0, pvp, stock, 0, 0, 0, 1)
    End Sub

    Public Function Stock(cod As String) As Double
        Return CDbl(BaseDatos.Valor("Marketdb", "SELECT stock FROM articulos WHERE cod='" & cod & "'"))
    End Function

    Public Function Filas(g As DataGridView) As Integer
        Return g.Rows.Cast(Of DataGridViewRow).Count(Function(r) Not r.IsNewRow)
    End Function

    Public Sub Tecla(c As Control, k As Keys)
        Evento(c, "OnKeyDown", New KeyEventArgs(k))
    End Sub

    ''' <summary>Focus leaves the control, as when the user clicks the next button.</summary>
    Public Sub Salir(c As Control)
        Evento(c, "OnLeave", EventArgs.Empty)
    End Sub

    Public Sub DobleClic(c As Control)
        Evento(c, "OnDoubleClick", EventArgs.Empty)
    End Sub

    ''' <summary>Selects row i of a grid and clicks it.</summary>
    Public Sub ClicFila(g As DataGridView, i As Integer)
        g.CurrentCell = g.Rows(i).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Evento(g, "OnClick", EventArgs.Empty)
    End Sub

    ''' <summary>Picks the item with this value in a combo, as the user does from its list.</summary>
    Public Sub Elegir(c As ComboBox, valor As Object)
        c.SelectedValue = valor
        GetType(ComboBox).GetMethod("OnSelectionChangeCommitted", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Private Sub Evento(c As Control, metodo As String, e As EventArgs)
        GetType(Control).GetMethod(metodo, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Public Sub Escanear(v As Ventas, ParamArray codigos() As String)
        For Each c As String In codigos
            v.ingcod.Text = c
            Tecla(v.ingcod, Keys.Enter)
        Next
    End Sub

    ''' <summary>Contado, Cerrar Venta, the customer hands over enough, Cerrar Venta.</summary>
    Public Sub CobrarContado(v As Ventas)
        v.Button3.PerformClick()
        v.nuevo.PerformClick()
        v.entr.Text = "1000000"
        Tecla(v.entr, Keys.Enter)
        v.Button1.PerformClick()
    End Sub

    ''' <summary>Cuenta, the customer found by name, Cerrar Venta.</summary>
    Public Sub CobrarACuenta(v As Ventas, cliente As String)
        v.Button4.PerformClick()
        v.txtcli.Text = cliente
        ClicFila(v.Dgvcli, 0)
        v.nuevo.PerformClick()
    End Sub

    ''' <summary>
    ''' Opens a modal form with abrir and, once it is up, runs mirar on it and closes it.
    ''' </summary>
    Public Sub EnModal(Of F As Form)(abrir As Action, mirar As Action(Of F))
        Dim fallo As ExceptionDispatchInfo = Nothing
        Using reloj As New Timer With {.Interval = 100}
            AddHandler reloj.Tick, Sub()
                                       Dim fm As F = Esperas.Abierto(Of F)()
                                       If fm Is Nothing OrElse Not fm.Visible Then Return
                                       reloj.Stop()
                                       Try
                                           mirar(fm)
                                       Catch ex As Exception
                                           fallo = ExceptionDispatchInfo.Capture(ex)
                                       End Try
                                       fm.Close()
                                       fm.Dispose()
                                   End Sub
            reloj.Start()
            abrir()
        End Using
        If fallo IsNot Nothing Then fallo.Throw()
    End Sub

    ''' <summary>
    ''' Runs an action that ends in Application.Restart. Mono's Restart starts "mono" again on this
    ''' process's command line, which in a test is the xunit runner: MONO_ENV_OPTIONS makes that
    ''' new mono print its version number and end. The quit messages Application.Exit posts are
    ''' taken off the queue by Esperas.CerrarFormularios, which each test runs last.
    ''' </summary>
    Public Sub SinReiniciar(accion As Action)
        Dim antes As String = Environment.GetEnvironmentVariable("MONO_ENV_OPTIONS")
        Environment.SetEnvironmentVariable("MONO_ENV_OPTIONS", "--version=number")
        Try
            accion()
        Finally
            Environment.SetEnvironmentVariable("MONO_ENV_OPTIONS", antes)
        End Try
    End Sub
End Module
