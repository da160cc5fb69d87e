Imports MySql.Data.MySqlClient

''' <summary>
''' The startup splash. On Shown it runs a fixed sequence of checks and moves a progress bar through
''' 20, 40, 70, 90 and 100. It then either ends the application or opens the Login form. Shared
''' state lives in the sig field and in the Loginp fields, which this form both reads and writes.
''' </summary>
Public Class SplashForm

    Dim resultado As MsgBoxResult
    Dim dr As MySqlDataReader
    ''' <summary>
    ''' These three WMI fields are used only inside GetProcInfo, which fills them and disposes the
    ''' class and collection before returning.
    ''' </summary>
    Private wmi As System.Management.ManagementClass
    Private Mobj As System.Management.ManagementObject
    Private Mobjs As System.Management.ManagementObjectCollection
    ''' <summary>
    ''' CPUID is filled by GetProcInfo and is the identifier passed to every server-registration and
    ''' daily-pass call in SplashForm_Shown.
    ''' </summary>
    Dim CPUID As String, EQUI As String, CPUType As String, cry As String
    Private ok As Integer
    ''' <summary>
    ''' tr holds the value returned by emp.Licencia(); here it is only logged.
    ''' </summary>
    Dim tr As Integer
    ''' <summary>
    ''' sig tracks how far startup has got. It is 0 at start, 1 after emp.inicio() succeeds and the
    ''' licence is read, and 2 once this machine is accepted as server. Later blocks run only at the
    ''' matching value.
    ''' </summary>
    Dim sig As Integer
    Dim serv As Integer
    Dim serok As Integer
    ''' <summary>
    ''' Appends one timestamped line to log_debug.txt beside the executable. Any I/O error is
    ''' swallowed, so logging can never break startup.
    ''' </summary>
    Private Sub LogDebug(msg As String)
        Try
            Dim logFile As String = System.IO.Path.Combine(Application.StartupPath, "log_debug.txt")
            System.IO.File.AppendAllText(logFile, DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " - [SplashForm] " & msg & vbCrLf)
        Catch
        End Try
    End Sub

    Private Sub SplashForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub
    ''' <summary>
    ''' Runs the whole startup chain on the UI thread. Each Application.DoEvents() after a progress
    ''' update lets the bar repaint before the next blocking call.
    ''' </summary>
    Private Sub SplashForm_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        LogDebug("Inicio de SplashForm_Shown")
        ProgressBar1.Value = 20
        Application.DoEvents()
        Dim empl As New Llicencia
        Dim logi As New Llogin
        Dim emp As New Lstart
        sig = 0
        LogDebug("Llamando a emp.inicio()...")
        ' A False result leads to the database-path message and application exit.
        Dim inicio As Boolean = emp.inicio()
        LogDebug("Retorno emp.inicio() = " & inicio.ToString())

        ProgressBar1.Value = 40
        Application.DoEvents()

        If inicio Then
            LogDebug("Loginp.ini = " & Loginp.ini.ToString())
            ' Network setup runs only while Loginp.ini is 0, and it finishes before emp.Licencia()
            ' is called.
            If Loginp.ini = 0 Then
                LogDebug("Llamando a ConfigurarRedLocal()...")
                ConfigurarRedLocal()
                LogDebug("ConfigurarRedLocal() finalizado")
            End If
            LogDebug("Llamando a emp.Licencia()...")
            tr = emp.Licencia()
            LogDebug("Retorno emp.Licencia() = " & tr.ToString())
            sig = 1
        Else
            LogDebug("emp.inicio() retornó False. Saliendo.")
            ' The box has only an OK button, so this branch always exits. Exit Sub is needed
            ' because Application.Exit returns and the handler would otherwise keep running.
            If MessageBox.Show("No se encontró la ruta de la base de datos", "Confirmación", MessageBoxButtons.OK, MessageBoxIcon.Information) = MsgBoxResult.Ok Then
                Application.Exit()
                Exit Sub
            End If
        End If
        LogDebug("Llamando a GetProcInfo()...")
        ' Must run before the sig = 1 block, which uses CPUID in every server check.
        GetProcInfo()
        LogDebug("GetProcInfo() finalizado. CPUID=" & CPUID)
        ProgressBar1.Value = 70
        Application.DoEvents()

        If sig = 1 Then
            Dim srv As New Dlicencia
            LogDebug("Loginp.serverok = " & Loginp.serverok.ToString())
            ' This case handles a machine not yet marked as server. If Cant_serv reports one or
            ' more registered servers, the user must confirm replacing the old one. If it reports
            ' 0 or less, the ElseIf branch further down handles registration instead.
            If Loginp.serverok = 0 Then
                Dim cser As New Llogin
                LogDebug("cser.Cant_serv(CPUID)...")
                Dim cantSer As Integer = cser.Cant_serv(CPUID)
                LogDebug("cser.Cant_serv(CPUID) retorno = " & cantSer.ToString())
                If cantSer > 0 Then
                    If MessageBox.Show("Este equipo no está registrado como el servidor activo para esta base de datos." & vbCrLf & vbCrLf &
                           "Si continúa, el servidor anterior registrado será dado de baja y reemplazado por esta computadora." & vbCrLf &
                           "Se actualizará la licencia en la nube." & vbCrLf & vbCrLf &
                           "¿Desea realizar el reemplazo de servidor y continuar?",
                           "Cambio de Servidor Detectado",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Warning) = DialogResult.Yes Then
                        LogDebug("Usuario aceptó el reemplazo del servidor. Llamando a srv.ReemplazarServidor()...")
                        ' The third argument is True only when Loginp.fin is 1. On success
                        ' serverok becomes 1, so the daily-pass check below runs for this machine;
                        ' on failure the app exits.
                        If srv.ReemplazarServidor(CPUID, Loginp.equipo, Loginp.fin = 1) Then
                            Loginp.serverok = 1
                            LogDebug("srv.ReemplazarServidor() exitoso")
                        Else
                            LogDebug("srv.ReemplazarServidor() falló. Saliendo.")
                            Me.Close()
                            Application.Exit()
                            Exit Sub
                        End If
                    Else
                        LogDebug("Usuario rechazó el reemplazo del servidor. Saliendo.")
                        Me.Close()
                        Application.Exit()
                        Exit Sub
                    End If
                End If
            End If
            LogDebug("Loginp.fin = " & Loginp.fin.ToString())
            ' Only when Loginp.fin is 1 is the stored token verified. A failed check needs
            ' ActivationForm to return OK, otherwise the app exits. When fin is 0, the expiry date
            ' is checked further down instead.
            If Loginp.fin = 1 Then
                LogDebug("Llamando a srv.ObtenerTokenDeBD()...")
                Dim tokenStr As String = srv.ObtenerTokenDeBD()
                LogDebug("Token recuperado. Llamando a Dlicencia.VerificarLicencia()...")
                If Not Dlicencia.VerificarLicencia(tokenStr) Then
                    LogDebug("VerificarLicencia() retornó False. Abriendo ActivationForm...")
                    Dim actForm As New ActivationForm()
                    If actForm.ShowDialog() <> DialogResult.OK Then
                        LogDebug("actForm.ShowDialog() no retornó OK. Saliendo.")
                        MostrarMensajeLicencia("Activación Requerida", "Licencia final inválida o hardware incompatible. Debe activar el sistema.", TaskDialogIcon.Error)
                        Me.Close()
                        Application.Exit()
                        Exit Sub
                    End If
                    LogDebug("actForm activado correctamente")
                Else
                    LogDebug("Dlicencia.VerificarLicencia() exitoso")
                End If
            End If
            LogDebug("Validando Pase Diario. Loginp.serverok = " & Loginp.serverok.ToString())
            ' A server that passes the daily check advances sig to 2. On failure, the message
            ' depends on attemptsCount after ObtenerIntentos: 5 gives the lockout text and 4 gives
            ' the not-enabled text. Either way the app exits.
            If Loginp.serverok = 1 Then
                LogDebug("Llamando a srv.ValidarPaseDiario(CPUID)...")
                If srv.ValidarPaseDiario(CPUID) Then
                    LogDebug("srv.ValidarPaseDiario() exitoso")
                    Loginp.ok = 1
                    sig = 2
                Else
                    LogDebug("srv.ValidarPaseDiario() falló")
                    Dim attemptsCount As Integer = 0
                    Dim lastDate As String = ""
                    srv.ObtenerIntentos(attemptsCount, lastDate)
                    LogDebug($"attemptsCount={attemptsCount}, lastDate='{lastDate}'")
                    If attemptsCount >= 5 Then
                        MostrarMensajeLicencia("Bloqueo de Licencia", "Se ha superado el límite de 5 intentos de validación sin conexión a Internet o el servidor ha sido bloqueado en la nube. Por favor, conecte el servidor a Internet.", TaskDialogIcon.Error)
                    Else
                        MostrarMensajeLicencia("Equipo Servidor NO habilitado", "El Equipo Servidor no tiene permisos de acceso en la nube.", TaskDialogIcon.Error)
                    End If
                    Me.Close()
                    Application.Exit()
                    Exit Sub
                End If
            ElseIf Loginp.serverok = 0 Then
                Dim cser As New Llogin
                LogDebug("cser.Cant_serv(CPUID) para serverok=0...")
                Dim cantSer = cser.Cant_serv(CPUID)
                LogDebug($"cser.Cant_serv(CPUID) retorno = {cantSer}")
                If cantSer = 0 Then
                    Loginp.serverok = 1
                    LogDebug("Llamando a logi.Insertar_cpu(CPUID)...")
                    logi.Insertar_cpu(CPUID)
                    Loginp.ok = 1
                    sig = 2
                Else
                    LogDebug("Ya existe un equipo como servidor en el sistema. Saliendo.")
                    MostrarMensajeLicencia("Equipo Servidor NO habilitado", "Ya existe un equipo como servidor en el sistema.", TaskDialogIcon.Error)
                    Me.Close()
                    Application.Exit()
                    Exit Sub
                End If
            End If
        End If
        LogDebug("Validando Vencimiento. sig = " & sig.ToString())
        ProgressBar1.Value = 90
        Application.DoEvents()
        If sig = 2 Then
            LogDebug("Loginp.fin = " & Loginp.fin.ToString())
            If Loginp.fin = 0 Then
                LogDebug("Vence: " & Loginp.vence.ToString() & ", Today: " & DateTime.Today.ToString())
                ' The comparison is inclusive, so a vence equal to today still passes. A date of
                ' yesterday sets ok to 0 and Val to 3, then shows the default Aviso instance,
                ' which must return OK to continue.
                If Loginp.vence >= DateTime.Today Then
                    Loginp.ok = 1
                Else
                    Loginp.ok = 0
                    Loginp.Val = 3
                    LogDebug("Licencia vencida. Mostrando Aviso...")
                    If Aviso.ShowDialog() = DialogResult.OK Then
                        LogDebug("Aviso activado correctamente")
                        Loginp.ok = 1
                    Else
                        LogDebug("Aviso cancelado. Saliendo.")
                        Me.Close()
                        Application.Exit()
                        Exit Sub
                    End If
                End If
            End If
        End If
        LogDebug("Todo OK. Abriendo Login form.")
        ProgressBar1.Value = 100
        Application.DoEvents()
        ' After Login is shown, the splash is hidden rather than closed, so this form object stays
        ' alive.
        Dim display As New Login
        display.Show()
        Me.Hide()
        LogDebug("SplashForm ocultado y Login mostrado")
    End Sub
    ''' <summary>
    ''' Reads the processor name and ID from Win32_Processor through WMI; with several processors,
    ''' the last instance wins. If WMI throws, the values come from the first processor's registry
    ''' key, with 'Unknown' and 'CPU_GENERIC' as defaults for missing values. If the registry also
    ''' throws, empty fields fall back to the computer name and 'Unknown'.
    ''' </summary>
    Private Sub GetProcInfo()
        Try
            wmi = New System.Management.ManagementClass("Win32_Processor")
            Mobjs = wmi.GetInstances()
            For Each Mobj In Mobjs
                CPUType = If(Mobj.Item("Name") IsNot Nothing, Mobj.Item("Name").ToString(), "")
                CPUID = If(Mobj.Item("ProcessorID") IsNot Nothing, Mobj.Item("ProcessorID").ToString(), "")
            Next
            Mobjs.Dispose()
            wmi.Dispose()
        Catch ex As Exception
            ' Fallback for permissions issue
            Try
                Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE\DESCRIPTION\System\CentralProcessor\0")
                If key IsNot Nothing Then
                    CPUType = key.GetValue("ProcessorNameString", "Unknown").ToString()
                    CPUID = key.GetValue("Identifier", "CPU_GENERIC").ToString()
                    key.Close()
                End If
            Catch
                ' Maybe completely restricted, then use the computer name
                If String.IsNullOrEmpty(CPUID) Then CPUID = My.Computer.Name
                If String.IsNullOrEmpty(CPUType) Then CPUType = "Unknown"
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Returns Dlicencia.ConsultarEstado(serial) unchanged. The local resultado hides the form's
    ''' field of the same name.
    ''' </summary>
    Public Function Consultaserver(serial As String) As Integer

        Dim srv As New Dlicencia
        Dim resultado = srv.ConsultarEstado(serial)

        Return resultado

    End Function

    ''' <summary>
    ''' Shows a modal TaskDialog with one OK button, centred on its owner, under the common caption
    ''' used for all licence messages.
    ''' </summary>
    Private Sub MostrarMensajeLicencia(titulo As String, contenido As String, icono As System.Windows.Forms.TaskDialogIcon)
        Dim page As New System.Windows.Forms.TaskDialogPage()
        page.Caption = "Validación de Licencia"
        page.Heading = titulo
        page.Text = contenido
        page.Icon = icono
        page.Buttons.Add(System.Windows.Forms.TaskDialogButton.OK)

        System.Windows.Forms.TaskDialog.ShowDialog(page, TaskDialogStartupLocation.CenterOwner)
    End Sub

    ''' <summary>
    ''' Maps a status code. 1 or 2 marks the server valid and sets sig to 2. 0 and -1 show their own
    ''' message and close the form without calling Application.Exit. Any other value changes
    ''' nothing.
    ''' </summary>
    Private Sub ProcesarRespuestaServidor(estado As Integer)
        Select Case estado
            Case 1, 2
                ' Equipo servidor habilitado
                Loginp.ok = 1
                sig = 2
            Case 0
                ' Equipo deshabilitado
                MostrarMensajeLicencia("Equipo Servidor NO habilitado",
                                       "El Equipo " & Loginp.equipo & " no tiene permisos de acceso.",
                                       TaskDialogIcon.Error)
                Me.Close()
            Case -1
                ' Error de conexión
                MostrarMensajeLicencia("Sin conexión",
                               "No se pudo verificar la licencia. Compruebe su conexión.",
                               TaskDialogIcon.Warning)
                Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Checks, and repairs if needed, the local network setup for sharing the database folder: the
    ''' connection profiles, four services, two firewall rule groups and the Dorsavia_BD share.
    ''' Every exception is only logged, so a failure here never stops startup.
    ''' </summary>
    Private Sub ConfigurarRedLocal()
        LogDebug("ConfigurarRedLocal: Iniciado")
        Try
            ' 1. Detectar permisos de Administrador
            Dim principal As New System.Security.Principal.WindowsPrincipal(System.Security.Principal.WindowsIdentity.GetCurrent())
            Dim isAdmin As Boolean = principal.IsInRole(System.Security.Principal.WindowsBuiltInRole.Administrator)
            LogDebug("ConfigurarRedLocal: isAdmin = " & isAdmin.ToString())

            ' 2. Script de comprobación (sin permisos)
            Dim checkScript As New System.Text.StringBuilder()
            ' The check script needs no elevation. It prints NEED_FIX if any profile is not
            ' Private, or any listed service is missing, stopped or not Automatic. It also prints
            ' NEED_FIX if any returned rule is disabled, if no rules come back, or if the share is
            ' absent. Otherwise it prints OK.
            checkScript.AppendLine("$needsFix = $false")

            checkScript.AppendLine("$profiles = Get-NetConnectionProfile -ErrorAction SilentlyContinue")
            checkScript.AppendLine("foreach ($p in $profiles) {")
            checkScript.AppendLine("    if ($p.NetworkCategory -ne 'Private') { $needsFix = $true }")
            checkScript.AppendLine("}")

            checkScript.AppendLine("$services = @('FDResPub', 'LanmanServer', 'SSDPSrv', 'upnphost')")
            checkScript.AppendLine("foreach ($s in $services) {")
            checkScript.AppendLine("    $svc = Get-Service -Name $s -ErrorAction SilentlyContinue")
            checkScript.AppendLine("    if (-not $svc -or $svc.Status -ne 'Running' -or $svc.StartType -ne 'Automatic') { $needsFix = $true }")
            checkScript.AppendLine("}")

            checkScript.AppendLine("$rules = Get-NetFirewallRule -Group '@FirewallAPI.dll,-32752', '@FirewallAPI.dll,-28502' -ErrorAction SilentlyContinue")
            checkScript.AppendLine("if ($rules) {")
            checkScript.AppendLine("    if ($rules | Where-Object { $_.Enabled -ne 'True' }) { $needsFix = $true }")
            checkScript.AppendLine("} else { $needsFix = $true }")

            checkScript.AppendLine("$share = Get-SmbShare -Name 'Dorsavia_BD' -ErrorAction SilentlyContinue")
            checkScript.AppendLine("if (-not $share) { $needsFix = $true }")

            checkScript.AppendLine("if ($needsFix) { Write-Output 'NEED_FIX' } else { Write-Output 'OK' }")

            Dim tempCheckFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "dorsavia_net_check.ps1")
            System.IO.File.WriteAllText(tempCheckFile, checkScript.ToString(), System.Text.Encoding.UTF8)
            LogDebug("ConfigurarRedLocal: Script de comprobación creado en " & tempCheckFile)

            Dim psiCheck As New System.Diagnostics.ProcessStartInfo()
            psiCheck.FileName = "powershell.exe"
            ' ExecutionPolicy Bypass lets the temp script run under a restrictive policy. The
            ' quotes keep a temp path containing spaces as one argument.
            psiCheck.Arguments = "-NoProfile -ExecutionPolicy Bypass -File """ & tempCheckFile & """"
            psiCheck.UseShellExecute = False
            psiCheck.CreateNoWindow = True
            psiCheck.RedirectStandardOutput = True

            LogDebug("ConfigurarRedLocal: Iniciando procCheck...")
            Dim procCheck = System.Diagnostics.Process.Start(psiCheck)
            Dim output As String = ""
            ' ReadToEnd runs on a worker task and is raced against a 5000 ms delay, so a hung
            ' PowerShell cannot block the UI thread for longer than that. On timeout the process
            ' is killed and output stays empty.
            Dim outputTask As System.Threading.Tasks.Task(Of String) = System.Threading.Tasks.Task.Run(Function() procCheck.StandardOutput.ReadToEnd())
            Dim completedTask = System.Threading.Tasks.Task.WhenAny(outputTask, System.Threading.Tasks.Task.Delay(5000)).Result
            If completedTask Is outputTask Then
                output = outputTask.Result.Trim()
                LogDebug("ConfigurarRedLocal: procCheck finalizado. Salida: " & output)
            Else
                Try : procCheck.Kill() : Catch : End Try
                LogDebug("ConfigurarRedLocal: procCheck excedió el tiempo de espera de 5 segundos.")
            End If
            ' Waits up to one more second for the process to exit before disposing it, whether it
            ' finished or was killed.
            If procCheck.WaitForExit(1000) Then
                LogDebug("ConfigurarRedLocal: procCheck terminado.")
            Else
                LogDebug("ConfigurarRedLocal: procCheck no terminó a tiempo después de kill.")
            End If
            procCheck.Dispose()

            Try : System.IO.File.Delete(tempCheckFile) : Catch ex As Exception : LogDebug("ConfigurarRedLocal: No se pudo eliminar tempCheckFile: " & ex.Message) : End Try

            ' An empty output after a timeout does not contain NEED_FIX, so a slow check skips the
            ' repair rather than forcing it.
            If output.Contains("NEED_FIX") Then
                LogDebug("ConfigurarRedLocal: Se requiere corrección (NEED_FIX)")

                ' 3. Script de corrección (serán elevados si no es admin)
                Dim fixScript As New System.Text.StringBuilder()
                ' Unlike the check, the fix only touches what exists: missing services are
                ' skipped, and the share is created only if absent.
                fixScript.AppendLine("Get-NetConnectionProfile -ErrorAction SilentlyContinue | Where-Object { $_.NetworkCategory -ne 'Private' } | Set-NetConnectionProfile -NetworkCategory Private -ErrorAction SilentlyContinue")

                fixScript.AppendLine("$services = @('FDResPub', 'LanmanServer', 'SSDPSrv', 'upnphost')")
                fixScript.AppendLine("foreach ($s in $services) {")
                fixScript.AppendLine("    $svc = Get-Service -Name $s -ErrorAction SilentlyContinue")
                fixScript.AppendLine("    if ($svc) {")
                fixScript.AppendLine("        if ($svc.StartType -ne 'Automatic') { Set-Service -Name $s -StartupType Automatic -ErrorAction SilentlyContinue }")
                fixScript.AppendLine("        if ($svc.Status -ne 'Running') { Start-Service -Name $s -ErrorAction SilentlyContinue }")
                fixScript.AppendLine("    }")
                fixScript.AppendLine("}")

                fixScript.AppendLine("Set-NetFirewallRule -Group '@FirewallAPI.dll,-32752' -Enabled True -ErrorAction SilentlyContinue")
                fixScript.AppendLine("Set-NetFirewallRule -Group '@FirewallAPI.dll,-28502' -Enabled True -ErrorAction SilentlyContinue")

                ' The path sits inside a single-quoted PowerShell string, where a quote is escaped
                ' by doubling it: C:\O'Data becomes C:\O''Data.
                Dim safePath As String = Loginp.pathbd.Replace("'", "''")
                fixScript.AppendLine("if (-not (Get-SmbShare -Name 'Dorsavia_BD' -ErrorAction SilentlyContinue)) {")
                ' The SID is translated at run time to its account name, which is then passed to
                ' New-SmbShare in -FullAccess.
                fixScript.AppendLine("    $everyone = (New-Object System.Security.Principal.SecurityIdentifier('S-1-1-0')).Translate([System.Security.Principal.NTAccount]).Value")
                fixScript.AppendLine("    New-SmbShare -Name 'Dorsavia_BD' -Path '" & safePath & "' -FullAccess $everyone -ErrorAction SilentlyContinue")
                fixScript.AppendLine("}")

                Dim tempFixFile As String = System.IO.Path.Combine(System.IO.Path.GetTempPath(), "dorsavia_net_fix.ps1")
                System.IO.File.WriteAllText(tempFixFile, fixScript.ToString(), System.Text.Encoding.UTF8)
                LogDebug("ConfigurarRedLocal: Script de corrección creado en " & tempFixFile)

                Dim psiFix As New System.Diagnostics.ProcessStartInfo()
                psiFix.FileName = "powershell.exe"
                psiFix.Arguments = "-NoProfile -ExecutionPolicy Bypass -File """ & tempFixFile & """"

                ' Without admin rights, the fix is started through the shell with the runas verb,
                ' which requires UseShellExecute to be True and raises an elevation prompt. If the
                ' prompt is declined, Process.Start throws and the outer Catch logs it. With admin
                ' rights, the fix runs hidden without the shell.
                If Not isAdmin Then
                    psiFix.UseShellExecute = True
                    psiFix.Verb = "runas"
                Else
                    psiFix.UseShellExecute = False
                    psiFix.CreateNoWindow = True
                End If

                LogDebug("ConfigurarRedLocal: Iniciando procFix...")
                Dim procFix = System.Diagnostics.Process.Start(psiFix)
                ' The fix gets 15 seconds and is killed if still running. The temp script is
                ' deleted either way, and a failed delete is only logged.
                If procFix.WaitForExit(15000) Then
                    LogDebug("ConfigurarRedLocal: procFix terminado correctamente.")
                Else
                    Try : procFix.Kill() : Catch : End Try
                    LogDebug("ConfigurarRedLocal: procFix excedió el tiempo de espera de 15 segundos.")
                End If
                procFix.Dispose()

                Try : System.IO.File.Delete(tempFixFile) : Catch ex As Exception : LogDebug("ConfigurarRedLocal: No se pudo eliminar tempFixFile: " & ex.Message) : End Try
            Else
                LogDebug("ConfigurarRedLocal: No se requiere corrección.")
            End If
        Catch ex As Exception
            LogDebug("ConfigurarRedLocal: Excepción: " & ex.ToString())
        End Try
    End Sub

End Class
