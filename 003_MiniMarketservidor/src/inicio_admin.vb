' Main window of the server program. On load it starts a three-hour licence timer, trims the menu
' to the user level in nivel, and shows one child form at a time inside the contenedor panel
' through AbrirFormulario, which almost every menu handler calls with a new form. Each licence
' tick picks its check from the global serverok and exits the application when that check fails.
' Restoring a backup reads the first two lines of a .sql file to choose one of the three shared
' Conect connections, then reconnects through Dbackup, runs the script, and ends by calling the
' three Dbackup reconnect methods.
Imports System.IO
Imports System.Text
Imports MySql.Data.MySqlClient

Public Class inicio_admin
    ''' <summary>
    ''' Role text shown in Label4. It is set only for nivel 1 or 2; any other level leaves it
    ''' Nothing, so the label ends in " - ".
    ''' </summary>
    Dim niv As String

#Region "Renovacion automatica diaria"
    ''' <summary>
    ''' WithEvents lets licenseTimer_Tick bind through Handles. The timer is created with the form
    ''' but does not run until IniciarLicenseTimer starts it.
    ''' </summary>
    Private WithEvents licenseTimer As New Timer ' Timer para renovación automática

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Date.Now is read twice, so across a second boundary the date and the time can come from
        ' different seconds.
        Label1.Text = Date.Now.ToLongDateString + " " + Date.Now.ToLongTimeString
    End Sub

    ' Método que se ejecuta periódicamente para renovar o validar la licencia
    Private Sub licenseTimer_Tick(sender As Object, e As EventArgs) Handles licenseTimer.Tick
        ' Only serverok 1 and 0 run a check; any other value makes the tick do nothing. An
        ' exception lands in the empty Catch, the timer keeps running, and the next tick three
        ' hours later tries again.
        Try
            ' A fresh Dlicencia is built on every tick, so this method keeps no state between
            ' checks.
            Dim licenciaManager As New Dlicencia()

            ' ---- CASO 1: MODO RED (Cliente) ----
            If serverok = 1 Then
                ' Si no pudo validar el pase diario
                If Not licenciaManager.ValidarPaseDiario(cpuid) Then
                    ' The timer is stopped before the modal MsgBox so no further tick can stack
                    ' another dialog before Application.Exit runs.
                    licenseTimer.Stop()
                    MsgBox("El sistema se cerrará: no se pudo validar la licencia en la nube dentro del plazo permitido.", MsgBoxStyle.Critical, "Sistema Bloqueado")
                    Application.Exit()
                End If

                ' ---- CASO 2: MODO SERVIDOR (Equipo servidor local) ----
            ElseIf serverok = 0 Then
                ' The server branch calls ValidarPaseTerminal with no argument, while the client
                ' branch passes cpuid.
                If Not licenciaManager.ValidarPaseTerminal() Then
                    licenseTimer.Stop()
                    MsgBox("El sistema se cerrará: el Equipo Servidor no pudo validar la licencia en la nube y quedó bloqueado.", MsgBoxStyle.Critical, "Servidor Bloqueado")
                    Application.Exit()
                End If
            End If

        Catch ex As Exception
            ' No forzar cierre por error inesperado
        End Try
    End Sub

    Private Sub IniciarLicenseTimer()
        ' The first check happens only after one full interval, not at load.
        licenseTimer.Interval = 10800000 ' Revisar licencia cada 3 horas (10,800,000 milisegundos)
        licenseTimer.Start()

    End Sub
#End Region

    ''' <summary>
    ''' The timer starts first, then the menu is set for the user level, and then the first child
    ''' form is opened.
    ''' </summary>
    Private Sub inicio_admin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' --- Iniciar el sistema de licencia y la renovación automática ---
        IniciarLicenseTimer()
        ' --- Resto de funcionalidad de carga ---
        Me.Text = "Dorsavia - MiniMarket Multiusuarios - Servidor"
        If nivel = 1 Then
            niv = "Administrador"

        ElseIf nivel = 2 Then
            ' Level 2 only hides these menu items; their Click handlers below stay wired.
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

        Label4.Text = nombre + " - " + niv

        ' With ini = 0 the Inicio form is shown embedded first and Ventas opens only after it
        ' closes; any other value goes straight to Ventas.
        If ini = 0 Then

            Dim inv As New Inicio()
            ' nombre and niv are read again when Inicio closes, so a name that Inicio changes
            ' shows up in the label before Ventas replaces the child form.
            AddHandler inv.FormClosed, Sub(s, ev)
                                           Label4.Text = nombre + " - " + niv

                                           AbrirFormulario(New Ventas)
                                       End Sub

            inv.TopLevel = False
            ' The border is removed only here; AbrirFormulario leaves FormBorderStyle alone, so
            ' other child forms keep theirs.
            inv.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            inv.Dock = DockStyle.Fill
            AbrirFormulario(inv)
        Else
            AbrirFormulario(New Ventas)
        End If

    End Sub

    ''' <summary>
    ''' Takes Object but casts with DirectCast, so anything other than a Form throws
    ''' InvalidCastException. Only index 0 is removed before the add, which keeps contenedor at one
    ''' child as long as forms enter it through this method. Tag is set to the form now shown.
    ''' </summary>
    Public Sub AbrirFormulario(ByVal frmhijo As Object)
        If contenedor.Controls.Count > 0 Then
            ' The previous child is removed from contenedor here and then disposed.
            Dim anterior As Control = contenedor.Controls(0)
            contenedor.Controls.RemoveAt(0)
            ' Because the old form is disposed, reopening an item always builds a new form, and
            ' whatever was typed in the previous one is lost.
            anterior.Dispose()

            Dim fh As Form = DirectCast(frmhijo, Form)
            ' A Form must have TopLevel set to False before it is added to another control's
            ' Controls; WinForms throws otherwise.
            fh.TopLevel = False
            fh.Dock = DockStyle.Fill
            contenedor.Controls.Add(fh)
            contenedor.Tag = fh
            fh.Show()
        Else

            Dim fh As Form = DirectCast(frmhijo, Form)
            fh.TopLevel = False
            fh.Dock = DockStyle.Fill
            contenedor.Controls.Add(fh)
            contenedor.Tag = fh
            fh.Show()
        End If
    End Sub

    Private Sub VentasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VentasToolStripMenuItem.Click
        AbrirFormulario(New Ventas)
    End Sub

    Private Sub ConfigToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ConfigToolStripMenuItem.Click
        AbrirFormulario(New Ajustes)
    End Sub

    Private Sub VerVentasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VerVentasToolStripMenuItem.Click
        ' Unlike the other items, verventas opens as a modal default instance in its own window
        ' and blocks this one until it is closed.
        My.Forms.verventas.ShowDialog()
    End Sub

    Private Sub CerrarTurnoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CerrarTurnoToolStripMenuItem.Click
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
        ' This second sales-view item opens ver_v embedded in contenedor rather than as a dialog.
        AbrirFormulario(New ver_v)
    End Sub

    Private Sub PagosRealizadosToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PagosRealizadosToolStripMenuItem.Click
        AbrirFormulario(New P_realizados)
    End Sub

    Private Sub inicio_admin_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Try
            ' Only MSACCESS processes with an empty main window title are killed; ones showing a
            ' window are left running. Failures such as denied access are ignored.
            For Each proceso As Process In System.Diagnostics.Process.GetProcessesByName("MSACCESS")
                If proceso.MainWindowTitle = "" Then proceso.Kill()
            Next
        Catch ex As Exception
        End Try
        ' Application.Exit closes every other open form as well, so closing this window ends the
        ' program.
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

    Private Sub VersíonToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VersíonToolStripMenuItem.Click
        ' Version and pass are default instances shown without a dialog, so repeated clicks reuse
        ' the same instance.
        Version.Show()
    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click
        pass.Show()
    End Sub

    Private Sub GenerarBackupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GenerarBackupToolStripMenuItem.Click
        ' A new Lbackup is built for each click.
        Call New Lbackup().GenerarBackups()
    End Sub

    Private Sub RestaurarBackupToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RestaurarBackupToolStripMenuItem.Click
        ' 1. Pedir al usuario que seleccione el archivo de backup
        Using openFileDialog As New OpenFileDialog()

            openFileDialog.Filter = "Archivos SQL (*.sql)|*.sql|Todos los archivos (*.*)|*.*"
            openFileDialog.Title = "Seleccionar Backup de MiniMarket para Restaurar"

            ' Sugerir la ruta donde se guardan los backups de red
            Dim rutaRed As String = "G:\Mi unidad\Backup"
            ' InitialDirectory is set only when that folder exists; otherwise the dialog opens at
            ' its default location.
            If System.IO.Directory.Exists(rutaRed) Then
                openFileDialog.InitialDirectory = rutaRed
            End If
            ' Si el usuario hace clic en "Abrir"
            If openFileDialog.ShowDialog() = DialogResult.OK Then
                Try
                    Dim cabeceraSistema As String = ""
                    Dim cabeceraBase As String = ""
                    ' Leer PRIMER línea del archivo (cabecera del sistema)
                    Using sr As New StreamReader(openFileDialog.FileName)
                        ' On an empty file ReadLine returns Nothing and the Contains call below
                        ' throws, which lands in the Catch message. On a one-line file
                        ' cabeceraBase is Nothing and the OrElse test on it throws in the same
                        ' way.
                        cabeceraSistema = sr.ReadLine() ' Línea 1: "-- Sistema: Minimarket MU"
                        cabeceraBase = sr.ReadLine()    ' Línea 2: "-- Origen: Marketdb (Local)"
                    End Using

                    ' Verificar que sea un backup de MiniMarket MU (acepta con o sin "Sistema: ")
                    If Not cabeceraSistema.Contains("Sistema: Minimarket MU") AndAlso Not cabeceraSistema.Contains("Minimarket MU") Then
                        ' The header test is case-sensitive, so a first line written in a
                        ' different case is rejected here.
                        MsgBox("Este archivo de backup no pertenece al sistema MiniMarket MU y no puede ser restaurado aquí.", vbCritical, "Sistema Incorrecto")
                        Exit Sub
                    End If

                    ' Si el backup ya tiene la metadata, determinar la base de datos objetivo por la cabecera
                    Dim connTarget As MySql.Data.MySqlClient.MySqlConnection = Nothing
                    Dim nombreBaseTarget As String = ""

                    If cabeceraBase.Contains("Marketdb") OrElse cabeceraSistema.Contains("Marketdb") Then
                        connTarget = Conect.connx
                        nombreBaseTarget = "Marketdb (Local)"
                    ElseIf cabeceraBase.Contains("mback") OrElse cabeceraSistema.Contains("mback") Then
                        connTarget = Conect.conn
                        nombreBaseTarget = "mback (Local)"
                    ElseIf cabeceraBase.Contains("Web") OrElse cabeceraSistema.Contains("Web") Then
                        connTarget = Conect.connq
                        nombreBaseTarget = "Web"
                    Else
                        ' INDENTIFICACIÓN DE BASE DE DATOS POR NOMBRE DE ARCHIVO (Para backups antiguos)
                        Dim nombreArchivo As String = System.IO.Path.GetFileName(openFileDialog.FileName).ToLower()

                        ' The file name is lowercased before matching, so "Copia_MBack.sql"
                        ' becomes "copia_mback.sql" and selects mback. The same precedence order
                        ' applies.
                        If nombreArchivo.Contains("marketdb") Then
                            connTarget = Conect.connx
                            nombreBaseTarget = "Marketdb (Local)"
                        ElseIf nombreArchivo.Contains("mback") Then
                            connTarget = Conect.conn
                            nombreBaseTarget = "mback (Local)"
                        ElseIf nombreArchivo.Contains("web") Then
                            connTarget = Conect.connq
                            nombreBaseTarget = "Web"
                        Else
                            MsgBox("No se pudo determinar a qué base de datos de MiniMarket pertenece este archivo.", vbExclamation, "Base no Identificada")
                            ' Exit Sub inside the Try still runs the Finally block, so the
                            ' reconnect calls happen even when nothing is restored.
                            Exit Sub
                        End If
                    End If

                    ' Advertencia antes de sobrescribir todo
                    If MsgBox($"¿Está seguro de que desea restaurar el backup seleccionado en la base de datos '{nombreBaseTarget}'?{Environment.NewLine}ADVERTENCIA: Esta operación reemplazará TODOS los datos actuales de la base.", vbYesNo + vbCritical, "Confirmar Restauración") = vbYes Then

                        ' Leer todo el texto del archivo
                        ' Se usa utf8 para asegurar que caracteres especiales como ñ funcionen
                        Dim sqlScript As String = File.ReadAllText(openFileDialog.FileName, System.Text.Encoding.UTF8)

                        ' Conectar a la DB correspondiente
                        Dim dbOp As New Dbackup()
                        Dim conConectada As Boolean = False

                        ' The connect method is chosen by comparing the label string, which must
                        ' match exactly the three values assigned above.
                        If nombreBaseTarget = "Marketdb (Local)" Then
                            conConectada = dbOp.Conectax()
                            ' connTarget is read from Conect again after connecting, so the script
                            ' uses whatever object the connect call left in the shared field.
                            connTarget = Conect.connx
                        ElseIf nombreBaseTarget = "mback (Local)" Then
                            conConectada = dbOp.Conecta()
                            connTarget = Conect.conn
                        ElseIf nombreBaseTarget = "Web" Then
                            conConectada = dbOp.Conectaq()
                            connTarget = Conect.connq
                        End If

                        If Not conConectada Then
                            MsgBox($"No se pudo conectar a la base de datos {nombreBaseTarget} para realizar la restauración.", vbCritical, "Error de Conexión")
                            Exit Sub
                        End If

                        ' Usar MySqlScript para ejecutar el archivo completo de manera robusta
                        Dim restorer As New MySql.Data.MySqlClient.MySqlScript(connTarget, sqlScript)
                        ' MySqlScript splits the text on its delimiter, ";" by default, and runs
                        ' each statement on connTarget. An error from any statement goes to the
                        ' Catch.
                        restorer.Execute()


                        MsgBox($"El backup se ha restaurado correctamente en la base de datos '{nombreBaseTarget}'.", vbInformation, "Restauración Completada")
                    End If

                Catch ex As Exception
                    ' This also catches file read errors and the null header cases described
                    ' above.
                    MsgBox("Error durante la restauración del backup: " & ex.Message, vbCritical, "Error de Restauración")
                Finally
                    ' Asegurar que las conexiones globales estén abiertas de nuevo
                    Dim db As New Dbackup()
                    ' The three reconnect calls run on every path: success, error, rejected file
                    ' and declined confirmation.
                    db.Dconx()
                    db.Dcon()
                    db.Dconq()
                End Try
            End If
        End Using
    End Sub
End Class
