' Authenticates a user through the login data layer and, on success, opens the main admin window.
' Button1_Click runs the sequence: refuse while a lockout is active, check the licence pass
' (server or terminal path chosen by Loginp.serverok), check the credentials through
' Llogin.User_log, then load or create the session date row before showing inicio_admin. The CPUID
' field is shared with GetProcInfo, which fills it from WMI or the registry only when Loginp.cpuid
' is empty. The failed-attempt count and lockout deadline are instance fields, so they start over
' whenever the form is created again.
Imports System.Management
Imports MySql.Data.MySqlClient
Imports Microsoft.Win32

Public Class Login
    Dim resultado As MsgBoxResult
    Dim dr As MySqlDataReader
    Dim wmi As ManagementClass
    Dim Mobj As ManagementObject
    Dim Mobjs As ManagementObjectCollection
    ''' <summary>
    ''' Processor identifier given to the daily licence check; it comes from Loginp.cpuid when that
    ''' is set, and otherwise GetProcInfo fills it.
    ''' </summary>
    Dim CPUID As String
    Dim EQUI As String
    Dim CPUType As String
    Dim cry As String
    Dim ok, tr, sig As Integer
    Dim serv As Integer
    Dim serok As Integer

    ' Anti brute-force
    Private Const MAX_INTENTOS_LOGIN As Integer = 5
    ''' <summary>
    ''' After MAX_INTENTOS_LOGIN failures the button stays disabled this long; it also sets the
    ''' timer interval, 120 * 1000 = 120000 ms.
    ''' </summary>
    Private Const BLOQUEO_SEGUNDOS As Integer = 120
    Private _intentosFallidos As Integer = 0
    ''' <summary>
    ''' MinValue means no lockout is pending, so the first check in Button1_Click passes until a
    ''' lockout sets a real deadline.
    ''' </summary>
    Private _bloqueadoHasta As DateTime = DateTime.MinValue
    Private _timerLockout As System.Windows.Forms.Timer

    ' ===== Nuevo Login =====

    Private Sub Login_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        usertxt.Focus()
        Label1.Visible = False
        ' Masked from the start; passtxt_Leave unmasks it only while it shows the placeholder
        ' text.
        passtxt.UseSystemPasswordChar = True
        Refresh()

    End Sub

    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            passtxt.UseSystemPasswordChar = False
        Else
            passtxt.UseSystemPasswordChar = True
        End If
    End Sub

    ''' <summary>
    ''' All the work below runs only when Loginp.ok = 1; with any other value the click does
    ''' nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles entrar.Click
        ' Verificar bloqueo por intentos fallidos
        If DateTime.Now < _bloqueadoHasta Then
            ' Remaining wait is rounded by CInt, e.g. 37.6 seconds left shows as 38.
            Dim seg As Integer = CInt((_bloqueadoHasta - DateTime.Now).TotalSeconds)
            Label1.Text = $"Acceso bloqueado. Espere {seg} segundo(s)."
            Label1.Visible = True
            Exit Sub
        End If
        Dim loguear As MySqlDataReader
        Dim log As New Llogin
        If Loginp.ok = 1 Then
            ' serverok = 1 takes the server path, a daily pass tied to CPUID; 0 takes the terminal
            ' path, which relies on the server's own validation; any other value skips both
            ' licence checks.
            If Loginp.serverok = 1 Then
                Dim c As New Dlicencia
                If Not String.IsNullOrEmpty(Loginp.cpuid) Then
                    CPUID = Loginp.cpuid
                Else
                    GetProcInfo()
                End If
                If Not c.ValidarPaseDiario(CPUID) Then
                    MsgBox("El sistema ha sido bloqueado por validación de licencia. Por favor, conecte el servidor a internet para reactivarlo.", MsgBoxStyle.Critical, "Licencia Bloqueada")
                    Exit Sub
                End If
            ElseIf Loginp.serverok = 0 Then
                Dim c As New Dlicencia
                If Not c.ValidarPaseTerminal() Then
                    MsgBox("No se puede ingresar: el Equipo Servidor no pudo validar la licencia en la nube y quedó bloqueado. Conecte el Servidor a Internet para reactivarlo.", MsgBoxStyle.Critical, "Servidor Bloqueado")
                    Exit Sub
                End If
            End If

            loguear = log.User_log(usertxt.Text, passtxt.Text)
            ' A row read means the credentials matched; no row counts as a failed attempt.
            If loguear.Read Then
                Dim s As String = loguear.Item("nom")
                Dim dd() As String
                ' Only the first space-separated word of the name is kept as Loginp.nombre, e.g.
                ' "First Last" becomes "First".
                dd = s.Split(" "c)
                Loginp.id = CInt(CStr(loguear.Item("id")))
                Loginp.nombre = dd(0)
                Loginp.nivel = CInt(CStr(loguear.Item("nivel")))
                loguear.Close()

                ' Server path: it reuses the existing session row if there is one, otherwise it
                ' inserts one, and the reader is closed before insert_log runs.
                If Loginp.serverok = 1 Then
                    Dim t As MySqlDataReader
                    t = log.Select_log
                    If t.Read Then
                        Loginp.fechalog = CDate(CStr(t.Item("dia")))
                        ' The second space-separated token of dia is kept as the time, so the text
                        ' must hold at least one space or he(1) throws.
                        Dim he() As String = CStr(t.Item("dia")).Split(" "c)
                        Loginp.horalog = he(1)
                    Else
                        t.Close()
                        log.insert_log()
                    End If
                    ' Covers the branch where Read returned True and t was left open.
                    If t.IsClosed = False Then
                        t.Close()
                    End If
                Else
                    ' Terminal path: with no row the server has no open session, so login is
                    ' refused instead of creating one.
                    Dim t As MySqlDataReader
                    t = log.Select_logter
                    If t.Read Then
                        Loginp.fechalog = CDate(CStr(t.Item("dia")))
                        Dim he() As String = CStr(t.Item("dia")).Split(" "c)
                        Loginp.horalog = he(1)
                        t.Close()
                    Else
                        t.Close()
                        MsgBox("El Servidor no ha iniciado sesión o no tiene una caja abierta.", MsgBoxStyle.Critical, "Caja Cerrada")
                        Exit Sub
                    End If
                End If

                ' Login exitoso: resetear contador
                _intentosFallidos = 0

                Dim cx As New inicio_admin
                cx.Show()
                Me.Close()
            Else
                ' Login fallido: incrementar contador
                loguear.Close()
                _intentosFallidos += 1

                ' On the fifth failure it locks for 120 s, resets the counter so the next round
                ' starts from 0, and shows 120 \ 60 = 2 min.
                If _intentosFallidos >= MAX_INTENTOS_LOGIN Then
                    ' Bloquear temporalmente
                    _bloqueadoHasta = DateTime.Now.AddSeconds(BLOQUEO_SEGUNDOS)
                    _intentosFallidos = 0
                    entrar.Enabled = False
                    Label1.Text = $"Demasiados intentos. Bloqueado {BLOQUEO_SEGUNDOS \ 60} min."
                    Label1.Visible = True
                    ' Timer para reactivar el botón automáticamente
                    _timerLockout = New System.Windows.Forms.Timer
                    _timerLockout.Interval = BLOQUEO_SEGUNDOS * 1000
                    ' The first Tick comes after the full interval; the handler stops and disposes
                    ' the timer so it fires only once.
                    AddHandler _timerLockout.Tick, Sub(s, ev)
                                                       entrar.Enabled = True
                                                       Label1.Visible = False
                                                       _timerLockout.Stop()
                                                       _timerLockout.Dispose()
                                                   End Sub
                    _timerLockout.Start()
                Else
                    ' Resets both fields to the same placeholder text that the Enter handlers look
                    ' for and clear.
                    usertxt.Text = "Usuario"
                    passtxt.Text = "Contraseña"
                    Label1.Text = $"Usuario o contraseña incorrectos ({_intentosFallidos}/{MAX_INTENTOS_LOGIN})."
                    Label1.Visible = True
                    usertxt.Focus()
                End If
            End If
        End If

    End Sub

    Private Sub usertxt_Enter(sender As Object, e As EventArgs) Handles usertxt.Enter
        ' Clears only the exact placeholder, so real input is kept when the field is entered
        ' again.
        If usertxt.Text = "Usuario" Then
            usertxt.Text = ""
        End If
    End Sub

    Private Sub usertxt_Leave(sender As Object, e As EventArgs) Handles usertxt.Leave
        If usertxt.Text = "" Then
            usertxt.Text = "Usuario"
        End If
    End Sub

    Private Sub passtxt_Enter(sender As Object, e As EventArgs) Handles passtxt.Enter
        If passtxt.Text = "Contraseña" Then
            passtxt.Text = ""
            ' The real password is masked, while the placeholder set in passtxt_Leave is shown
            ' unmasked.
            passtxt.UseSystemPasswordChar = True
        End If
    End Sub

    Private Sub passtxt_Leave(sender As Object, e As EventArgs) Handles passtxt.Leave
        If passtxt.Text = "" Then
            passtxt.Text = "Contraseña"
            passtxt.UseSystemPasswordChar = False
        End If
    End Sub

    Private Sub usertxt_KeyDown(sender As Object, e As KeyEventArgs) Handles usertxt.KeyDown
        If e.KeyCode = Keys.Enter Then
            passtxt.Focus()
        End If
    End Sub

    Private Sub passtxt_KeyDown(sender As Object, e As KeyEventArgs) Handles passtxt.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter only moves focus to the button; it does not submit.
            entrar.Focus()
        End If
    End Sub

    Private Sub GetProcInfo()
        Try
            wmi = New ManagementClass("Win32_Processor")
            Mobjs = wmi.GetInstances
            ' When WMI returns several processor instances, the values of the last one read are
            ' kept.
            For Each Mobj In Mobjs
                CPUType = If(Mobj("Name") IsNot Nothing, Mobj("Name").ToString, "")
                CPUID = If(Mobj("ProcessorID") IsNot Nothing, Mobj("ProcessorID").ToString, "")
            Next
            Mobjs.Dispose()
            wmi.Dispose()

        Catch ex As Exception
            ' Si falla WMI, intentar leer del registro
            Try
                ' Reached only if WMI throws; if the key is missing, CPUID and CPUType keep their
                ' earlier values.
                Dim regkey As RegistryKey = Registry.LocalMachine.OpenSubKey("HARDWARE\DESCRIPTION\System\CentralProcessor\0")
                If regkey IsNot Nothing Then
                    CPUType = regkey.GetValue("ProcessorNameString", "Unknown").ToString
                    CPUID = regkey.GetValue("Identifier", "CPU_GENERIC").ToString
                    regkey.Close()
                End If
            Catch
                ' Fallback final
                If String.IsNullOrEmpty(CPUID) Then
                    ' The machine name is the last resort, used only when the registry read also
                    ' throws and no CPUID was set.
                    CPUID = My.Computer.Name
                End If
                If String.IsNullOrEmpty(CPUType) Then
                    CPUType = "Unknown"
                End If
            End Try
        End Try
    End Sub

End Class
