' Hosts the main window after login. It shows the user and a clock, hides administrative menus for
' level 2 users, and loads each embedded child form into the contenedor panel through
' AbrirFormulario. On load it starts a three-hour license timer, and each tick picks the client or
' server check by serverok and exits the application when that check returns False. When ini is 0
' the first embedded form is Inicio, and closing it refreshes the user label and loads verventas;
' otherwise verventas loads at once. Closing the window kills MSACCESS processes that have no main
' window title, then exits.
Imports System.Data.Odbc
Imports System.Data.OleDb
Public Class inicio_admin
    ''' <summary>
    ''' Role text for Label4. It is set only for nivel 1 or 2, so any other nivel leaves it empty
    ''' and Label4 ends in " - ".
    ''' </summary>
    Dim niv As String
    ''' <summary>
    ''' Declared WithEvents so the Handles clause on licenseTimer_Tick binds to it. The first tick
    ''' comes a full interval after IniciarLicenseTimer, not at load.
    ''' </summary>
    Private WithEvents licenseTimer As New Timer

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' The long date and the long time are joined with one space and refreshed at whatever
        ' interval Timer1 has.
        Label1.Text = DateTime.Now.ToLongDateString & " " & DateTime.Now.ToLongTimeString
    End Sub

    ''' <summary>
    ''' serverok picks the check: 1 calls ValidarPaseDiario with cpuid, 0 calls ValidarPaseTerminal,
    ''' and any other value checks nothing.
    ''' </summary>
    Private Sub licenseTimer_Tick(sender As Object, e As EventArgs) Handles licenseTimer.Tick
        ' Any exception, including one from the Dlicencia constructor or a check, is swallowed, so
        ' the application keeps running and the next attempt comes one interval later.
        Try
            Dim dLicencia As New Dlicencia()
            If serverok = 1 Then
                ' El CLIENTE sigue revalidando su licencia cada 3 horas
                If Not dLicencia.ValidarPaseDiario(cpuid) Then
                    ' The timer stops before the modal MsgBox, which pumps messages, so another
                    ' tick cannot start a second check and a second dialog while this one waits.
                    licenseTimer.Stop()
                    MsgBox("El sistema se cerrará: no se pudo validar la licencia en la nube dentro del plazo permitido.", MsgBoxStyle.Critical, "Sistema Bloqueado")
                    Application.Exit()
                End If
            ElseIf serverok = 0 Then
                ' El SERVIDOR revalida usando ValidarPaseTerminal
                If Not dLicencia.ValidarPaseTerminal() Then
                    licenseTimer.Stop()
                    MsgBox("El sistema se cerrará: el Equipo Servidor no pudo validar la licencia en la nube y quedó bloqueado.", MsgBoxStyle.Critical, "Servidor Bloqueado")
                    Application.Exit()
                End If
            End If
        Catch ex As Exception
            ' Ignorar errores de red temporales
        End Try
    End Sub

    Private Sub IniciarLicenseTimer()
        ' 3 h × 60 min × 60 s × 1000 ms = 10,800,000 ms.
        licenseTimer.Interval = 10800000 ' 3 horas
        licenseTimer.Start()
    End Sub

    Private Sub inicio_admin_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Iniciar la validación periódica de la licencia
        IniciarLicenseTimer()

        Me.Text = "Dorsavia - MiniMarket Multiusuarios - Cliente"
        ' nivel 1 keeps every menu; nivel 2 hides the eight items below before the label is built.
        If nivel = 1 Then
            niv = "Administrador"
        ElseIf nivel = 2 Then
            niv = "Vendedor"
            ClientesToolStripMenuItem1.Visible = False
            AdToolStripMenuItem.Visible = False
            BotonesToolStripMenuItem.Visible = False
            FPagoToolStripMenuItem.Visible = False
            EquiposToolStripMenuItem.Visible = False
            DatosToolStripMenuItem.Visible = False
            ConfigToolStripMenuItem.Visible = False
            ArticulosToolStripMenuItem.Visible = False
        End If
        Label4.Text = nombre & " - " & niv
        If ini = 0 Then
            Dim hijo As New Inicio
            ' Runs after Inicio closes. AbrirFormulario then removes that closed form from index 0
            ' and puts a new verventas in its place.
            AddHandler hijo.FormClosed, Sub(s, ev)
                                            Label4.Text = nombre & " - " & niv ' Actualiza el Label cuando se cierra el formulario hijo.
                                            AbrirFormulario(New verventas)
                                        End Sub
            ' AbrirFormulario sets TopLevel and Dock again, so only the borderless style adds
            ' anything here.
            hijo.TopLevel = False
            hijo.FormBorderStyle = FormBorderStyle.None
            hijo.Dock = DockStyle.Fill
            AbrirFormulario(hijo)
        Else
            AbrirFormulario(New verventas)

        End If

    End Sub

    Sub AbrirFormulario(ByVal frmhijo As Object)
        ' Only the first control is detached and disposed. The container holds at most one child as long as
        ' every child is added through this method.
        If contenedor.Controls.Count > 0 Then
            Dim anterior As Control = contenedor.Controls(0)
            contenedor.Controls.RemoveAt(0)
            anterior.Dispose()
        End If
        ' CType throws InvalidCastException if the argument is not a Form, after any previous
        ' child has already been removed.
        Dim hijo = CType(frmhijo, Form)
        hijo.TopLevel = False
        hijo.Dock = DockStyle.Fill
        contenedor.Controls.Add(hijo)
        ' Tag points at the child now shown and is overwritten on each call.
        contenedor.Tag = hijo
        hijo.Show()
    End Sub

    Private Sub VentasToolStripMenuItem_Click(sender As Object, e As EventArgs)
        AbrirFormulario(New Ventas)
    End Sub

    Private Sub ConfigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigToolStripMenuItem.Click
        AbrirFormulario(New Ajustes)
    End Sub

    Private Sub VerVentasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerVentasToolStripMenuItem.Click
        ' Uses the default verventas instance as a modal dialog instead of embedding it, unlike
        ' the new instance loaded on startup.
        verventas.ShowDialog()

    End Sub

    Private Sub CerrarTurnoToolStripMenuItem_Click(sender As Object, e As EventArgs)
        AbrirFormulario(New Cerrar)
    End Sub

    Private Sub ClientesToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ClientesToolStripMenuItem1.Click
        AbrirFormulario(New cliente)
    End Sub

    Private Sub CuentasCtesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CuentasCtesToolStripMenuItem.Click
        AbrirFormulario(New Cuentas)
    End Sub

    Private Sub ArtículosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArtículosToolStripMenuItem.Click
        AbrirFormulario(New Articulo)
    End Sub

    Private Sub FamiliasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FamiliasToolStripMenuItem.Click
        AbrirFormulario(New Familias)
    End Sub

    Private Sub PromosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PromosToolStripMenuItem.Click
        AbrirFormulario(New Promos)
    End Sub

    Private Sub InicioDeCajaToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InicioDeCajaToolStripMenuItem.Click
        AbrirFormulario(New iniciocaja)
    End Sub


    Private Sub PagosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PagosToolStripMenuItem.Click
        AbrirFormulario(New Pagos_caja)
    End Sub

    Private Sub RetirosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RetirosToolStripMenuItem.Click
        AbrirFormulario(New Retiros_caja)
    End Sub

    Private Sub ProveedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProveedoresToolStripMenuItem.Click
        AbrirFormulario(New Proveedores)
    End Sub

    Private Sub VendedoresToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VendedoresToolStripMenuItem.Click
        AbrirFormulario(New Vendedores)
    End Sub

    Private Sub StockMinimosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StockMinimosToolStripMenuItem.Click
        AbrirFormulario(New Stockmin)
    End Sub

    Private Sub IngresosStockToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles IngresosStockToolStripMenuItem.Click
        AbrirFormulario(New Ingstock)
    End Sub

    Private Sub CajasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CajasToolStripMenuItem.Click
        AbrirFormulario(New Cajas)
    End Sub

    Private Sub VerVentasToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles VerVentasToolStripMenuItem1.Click
        AbrirFormulario(New ver_v)
    End Sub

    Private Sub PagosRealizadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PagosRealizadosToolStripMenuItem.Click
        AbrirFormulario(New P_realizados)
    End Sub

    Private Sub inicio_admin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        ' An exception, such as one from Kill being denied, ends the loop and is ignored, so later
        ' processes in the list are left running.
        Try
            Dim procesosAccess() As System.Diagnostics.Process = System.Diagnostics.Process.GetProcessesByName("MSACCESS")
            For Each proceso As System.Diagnostics.Process In procesosAccess
                ' Only Access processes with an empty main window title are killed; any that show
                ' a titled window stay open.
                If proceso.MainWindowTitle = "" Then
                    proceso.Kill()
                End If
            Next
        Catch ex As Exception
        End Try
        ' Ends the whole application, whichever form started it.
        Application.Exit()

    End Sub

    Private Sub DatosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DatosToolStripMenuItem.Click
        AbrirFormulario(New Datos_sis)
    End Sub

    Private Sub FPagoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FPagoToolStripMenuItem.Click
        AbrirFormulario(New Forma)
    End Sub

    Private Sub BotonesToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BotonesToolStripMenuItem.Click
        AbrirFormulario(New Botones)
    End Sub

    Private Sub EquiposToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EquiposToolStripMenuItem.Click
        AbrirFormulario(New Equipos)
    End Sub

    Private Sub MercadoPagoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MercadoPagoToolStripMenuItem.Click
        ' Mp_conf runs to completion on a temporary Lmercadopago instance before Mp_config is
        ' embedded.
        Call New Lmercadopago().Mp_conf()
        AbrirFormulario(New Mp_config)
    End Sub

    Private Sub VersíonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersíonToolStripMenuItem.Click
        ' Shown modeless through the default instance, outside contenedor.
        Version.Show()

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        ' Clicking the user label opens pass modeless through its default instance, without
        ' replacing the embedded child.
        pass.Show()

    End Sub


    Private Sub VerCierreToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerCierreToolStripMenuItem.Click
        ' Loads the same Cerrar form that CerrarTurnoToolStripMenuItem_Click loads.
        AbrirFormulario(New Cerrar)
    End Sub
End Class
