' Runs the startup checks that must pass before the login window opens. The Shown handler goes
' through the steps in a fixed order: terminal setup, the database route, whether the server can
' be reached, the server pass, the terminal's license and the expiry date. It moves the progress
' bar forward after each step. The sig field records how far validation got (0, then 1 after the
' license call, then 2 once the terminal is accepted), and later steps run only when sig holds the
' value the earlier step set. A failed step ends the application, usually after a message; on
' success Login is shown and the splash is hidden.
Imports MySql.Data.MySqlClient
Imports System.Management
Imports Microsoft.Win32
Imports System.IO

Public Class SplashForm

    Private Sub LogDebug(msg As String)
        ' A failed log write is swallowed so a locked or read-only log file never interrupts
        ' startup.
        Try : File.AppendAllText(IO.Path.Combine(Application.StartupPath, "log_debug.txt"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " - [SplashForm] " & msg & vbCrLf)
        Catch : End Try

    End Sub

    Dim resultado As MsgBoxResult
    Dim dr As MySqlDataReader


    Dim wmi As ManagementClass
    Dim Mobj As ManagementObject
    Dim Mobjs As ManagementObjectCollection

    Dim CPUID As String
    Dim EQUI, CPUType As String
    Dim cry As String
    Dim ok As Integer
    ''' <summary>
    ''' tr holds the emp.Licencia() result, which is compared with Loginp.lic before a new terminal
    ''' is registered.
    ''' </summary>
    Dim tr, sig, serv, serok As Integer

    Private Sub SplashForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' The work is done in Shown rather than Load so the splash is visible during each blocking
    ''' step. Everything runs on the UI thread, so DoEvents after each progress update lets the bar
    ''' repaint.
    ''' </summary>
    Private Sub SplashForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown

        LogDebug("Inicio de SplashForm_Shown")

        ProgressBar1.Value = 20
        Application.DoEvents()

        Dim licencia As New Llicencia
        Dim emp As New Lstart
        sig = 0
        LogDebug("Llamando a emp.terminal()...")
        emp.terminal()
        LogDebug("emp.terminal() finalizado. Loginp.ini = " & Loginp.ini)
        ' When Loginp.ini is still 0 after terminal(), the Inicio dialog must be confirmed before
        ' continuing. Cancelling it ends the application.
        If Loginp.ini = 0 Then
            LogDebug("Loginp.ini = 0. Mostrando Inicio form...")
            Using objForm As New Inicio()
                If objForm.ShowDialog() <> DialogResult.OK Then
                    LogDebug("frmInicio cancelado. Saliendo.")
                    Application.Exit()
                    Return
                End If
            End Using
            LogDebug("Inicio form cerrado con OK.")
        End If

        LogDebug("Llamando a emp.inicio()...")
        Dim hayruta As Boolean = emp.inicio()
        LogDebug("Retorno emp.inicio() = " & hayruta)

        ProgressBar1.Value = 40
        Application.DoEvents()

        If hayruta Then
            ' Verificar servidor antes de Licencia
            LogDebug("Verificando si el servidor es accesible...")
            ' If the server can't be reached, the user gets one chance to reconfigure in Inicio.
            ' After that, inicio() must return True again and the server must be reachable, or the
            ' application exits.
            If Not VerificarServidorAccesible() Then
                LogDebug("Servidor no accesible. Reabriendo Inicio form...")
                Using frmInicio As New Inicio()
                    If frmInicio.ShowDialog() <> DialogResult.OK Then
                        LogDebug("frmInicio cancelado. Saliendo.")
                        Application.Exit()
                        Return
                    End If
                End Using
                LogDebug("Llamando a emp.inicio() nuevamente...")
                hayruta = emp.inicio()
                If Not hayruta OrElse Not VerificarServidorAccesible() Then
                    LogDebug("Servidor sigue sin ser accesible después de reconfigurar. Saliendo.")
                    Application.Exit()
                    Return
                End If
            End If
            LogDebug("Servidor es accesible.")
        End If

        If hayruta Then
            LogDebug("Llamando a emp.Licencia()...")
            tr = emp.Licencia()
            LogDebug("Retorno emp.Licencia() = " & tr)
            sig = 1
        Else
            ' Without a route, sig stays 0, so the license and expiry steps below would not run.
            LogDebug("emp.inicio() retornó False. Saliendo.")
            If MessageBox.Show("No se encontró la ruta de la base de datos", "Confirmación", MessageBoxButtons.OK, MessageBoxIcon.Information) = DialogResult.OK Then
                Application.Exit()
                Return
            End If
        End If

        ' The stored Loginp.cpuid is used only when the license step ran and returned a value.
        ' Otherwise the hardware is queried.
        If sig = 1 AndAlso Not String.IsNullOrEmpty(Loginp.cpuid) Then
            CPUID = Loginp.cpuid
        Else
            LogDebug("CPUID vacío, llamando a GetProcInfo()...")
            GetProcInfo()
        End If

        LogDebug("CPUID = " & CPUID)

        ProgressBar1.Value = 70
        Application.DoEvents()

        If sig = 1 Then

            Dim server As New Dlicencia
            Dim check As New Llogin
            ' Validar pase de terminal antes de otorgar pass
            LogDebug("Llamando a srv.ValidarPaseTerminal()...")
            ' The server pass is checked before any terminal check, and a refusal closes the
            ' splash and exits.
            If Not server.ValidarPaseTerminal() Then
                LogDebug("srv.ValidarPaseTerminal() retornó False. Servidor bloqueado.")
                MostrarMensajeLicencia("Servidor NO habilitado", "El servidor del sistema no se encuentra habilitado o activo en este momento.", TaskDialogIcon.Error)
                Me.Close()
                Application.Exit()
                Return
            End If
            LogDebug("Pase de terminal validado.")
            LogDebug("Loginp.hab = " & Loginp.hab)
            ' Loginp.hab picks the branch: 1 accepts this terminal, -1 treats it as new, and any
            ' other value refuses it.
            If Loginp.hab = 1 Then ' cpu encontrado habilitado, validar vencimiento
                Loginp.ok = 1
                sig = 2
                LogDebug("Terminal habilitada.")
            ElseIf Loginp.hab = -1 Then ' cpu no encontrado (nueva terminal)
                LogDebug("Terminal nueva. Validando límite de licencias...")
                ' A new terminal is registered only while tr is below Loginp.lic. For example,
                ' with lic = 3, tr = 2 registers the terminal and tr = 3 refuses it.
                If tr < Loginp.lic Then
                    LogDebug("Llamando a cser.Insertar_cpu_terminal()...")
                    check.Insertar_cpu_terminal(CPUID, My.Computer.Name)
                    Loginp.hab = 1
                    Loginp.ok = 1
                    sig = 2
                    LogDebug("Terminal registrada exitosamente.")
                Else
                    LogDebug("Límite de licencias alcanzado.")
                    MostrarMensajeLicencia("Límite de Equipos Alcanzado", "Su licencia soporta un máximo de " & Loginp.lic & " equipos habilitados. No se puede agregar este equipo.", TaskDialogIcon.Error)
                    Me.Close()
                    Application.Exit()
                    Return
                End If
            Else
                LogDebug("Terminal deshabilitada.")
                MostrarMensajeLicencia("Terminal Inhabilitada", "Este Equipo está inhabilitado para acceder al sistema. Consulte con el administrador.", TaskDialogIcon.Error)
                Me.Close()
                Application.Exit()
                Return
            End If
        End If

        LogDebug("Validando Vencimiento. sig = " & sig)

        ProgressBar1.Value = 90
        Application.DoEvents()

        ' Expiry is checked only when sig is 2 and Loginp.fin is 0; otherwise the code goes
        ' straight to Login. Because the comparison is >=, a license whose vence date is today is
        ' still accepted.
        If sig = 2 Then

            LogDebug("Loginp.fin = " & Loginp.fin)
            If Loginp.fin = 0 Then
                LogDebug("Vence: " & Loginp.vence & ", Today: " & Date.Today)
                If Loginp.vence >= Date.Today Then
                    Loginp.ok = 1
                Else
                    Loginp.ok = 0
                    ' Val is set to 3 before Aviso opens. Confirming Aviso with OK sets ok back to
                    ' 1; any other result exits.
                    Loginp.Val = 3
                    LogDebug("Licencia vencida. Mostrando Aviso...")
                    If Aviso.ShowDialog() = DialogResult.OK Then
                        LogDebug("Aviso activado correctamente")
                        Loginp.ok = 1
                    Else
                        LogDebug("Aviso cancelado. Saliendo.")
                        Me.Close()
                        Application.Exit()
                        Return
                    End If
                End If
            End If

        End If
        LogDebug("Todo OK. Abriendo Login form.")
        ProgressBar1.Value = 100
        Application.DoEvents()

        ' The splash is hidden rather than closed, so it stays alive while Login is open.
        Dim frm As New Login()
        frm.Show()
        Me.Hide()
        LogDebug("SplashForm ocultado y Login mostrado")
    End Sub

    ''' <summary>
    ''' Every Win32_Processor instance is read, so on a machine with several processors the last
    ''' instance's Name and ProcessorID are the ones kept. If WMI throws, the registry entry for
    ''' processor 0 is read instead. The computer-name and "Unknown" defaults apply only if that
    ''' registry read also throws. If the key is just missing, CPUID keeps whatever value it had
    ''' before.
    ''' </summary>
    Private Sub GetProcInfo()
        Try
            ' Inicializar la clase ManagementClass para Win32_Processor
            wmi = New ManagementClass("Win32_Processor")
            Mobjs = wmi.GetInstances()

            ' Iterar sobre los manejadores de gestión para extraer información del procesador
            For Each Mobj In Mobjs
                CPUType = If(Mobj("Name") IsNot Nothing, Mobj("Name").ToString(), "")
                CPUID = If(Mobj("ProcessorID") IsNot Nothing, Mobj("ProcessorID").ToString(), "")
            Next

            ' Liberar recursos
            Mobjs.Dispose()
            wmi.Dispose()

        Catch ex As Exception
            ' Si ManagementClass falla, usar método alternativo con Registry
            Try
                Dim objKey As RegistryKey = Registry.LocalMachine.OpenSubKey("HARDWARE\DESCRIPTION\System\CentralProcessor\0")
                If objKey IsNot Nothing Then
                    CPUType = objKey.GetValue("ProcessorNameString", "Unknown").ToString()
                    CPUID = objKey.GetValue("Identifier", "CPU_GENERIC").ToString()
                    objKey.Close()
                End If
            Catch
                ' Si todo falla, usar valores por defecto
                If String.IsNullOrEmpty(CPUID) Then CPUID = My.Computer.Name
                If String.IsNullOrEmpty(CPUType) Then CPUType = "Unknown"
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Passes the serial to Dlicencia.ConsultarEstado and returns the integer status unchanged.
    ''' </summary>
    Function Consultaserver(serial As String) As Integer
        Dim check As New Dlicencia
        Return check.ConsultarEstado(serial)
    End Function

    ''' <summary>
    ''' Shows a task dialog with a fixed caption and a single OK button, centred on the owner form,
    ''' and blocks until it is dismissed.
    ''' </summary>
    Private Sub MostrarMensajeLicencia(titulo As String, contenido As String, icono As TaskDialogIcon)
        Dim page = New TaskDialogPage With {
            .Caption = "Validación de Licencia",
            .Heading = titulo,
            .Text = contenido,
            .Icon = icono
        }

        page.Buttons.Add(TaskDialogButton.OK)

        TaskDialog.ShowDialog(page, TaskDialogStartupLocation.CenterOwner)
    End Sub


    ''' <summary>
    ''' Maps a status code: 1 or 2 accepts the terminal and sets sig to 2. A 0 or -1 shows the
    ''' matching message and closes the form. Any other value changes nothing.
    ''' </summary>
    Private Sub ProcesarRespuestaServidor(estado As Integer)
        Select Case estado
            Case 1, 2
                Loginp.ok = 1
                sig = 2
            Case 0
                MostrarMensajeLicencia("Equipo Servidor NO habilitado", "El Equipo " & Loginp.equipo & " no tiene permisos de acceso.", TaskDialogIcon.Error)
                Me.Close()
            Case -1
                MostrarMensajeLicencia("Sin conexión", "No se pudo verificar la licencia. Compruebe su conexión.", TaskDialogIcon.Warning)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Both connections must open. AndAlso means Conectax is not tried when Conecta fails. The
    ''' connections are closed through Dcon and Dconx only on the success path, and any exception is
    ''' reported as False.
    ''' </summary>
    Private Function VerificarServidorAccesible() As Boolean
        Try
            Dim cser As New Conect
            If cser.Conecta(True) AndAlso cser.Conectax(True) Then
                cser.Dcon()
                cser.Dconx()
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function

End Class
