' Startup checks that read local settings through the OleDb connection connm and licence and
' machine data through the MySQL connection conn, copying results into Loginp members. Every query
' text comes from CoreSys.dll as a buffer that may hold null characters and is cleaned before use.
' Most stored values pass through Funciones.Descifrar. inicio or terminal must run before
' Licencia, because Licencia consults Loginp.ini. Licencia must run on the same instance before
' User_cpu, because only Licencia calls GetProcInfo to fill the CPUID field that User_cpu sends.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports Microsoft.Win32
Imports Microsoft.VisualBasic.Devices
Imports System.Text

Public Class startc
    Inherits Conect
    Private ipath As Boolean
    ''' <summary>
    ''' Processor lookup objects kept as fields but used only inside GetProcInfo.
    ''' </summary>
    Dim wmi As System.Management.ManagementClass
    Dim Mobj As System.Management.ManagementObject
    Dim Mobjs As System.Management.ManagementObjectCollection

    Dim CPUID As String
    Dim EQUI As String
    Dim CPUType As String

    ''' <summary>
    ''' Native exports using the C calling convention. Each Get routine writes query text into the
    ''' caller's StringBuilder, which is created with capacity 255 before every call.
    ''' </summary>
    <DllImport("CoreSys.dll", EntryPoint:="GetQryRuta", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetQryRuta(buffer As StringBuilder)
    End Sub
    <DllImport("CoreSys.dll", EntryPoint:="GetQryAjustes", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetQryAjustes(buffer As StringBuilder)
    End Sub
    <DllImport("CoreSys.dll", EntryPoint:="GetQryMaceta", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetQryMaceta(buffer As StringBuilder)
    End Sub
    <DllImport("CoreSys.dll", EntryPoint:="GetQryNucleo", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetQryNucleo(buffer As StringBuilder)
    End Sub
    <DllImport("CoreSys.dll", EntryPoint:="GetQryUserCpu", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetQryUserCpu(buffer As StringBuilder)
    End Sub
    ''' <summary>
    ''' Receives the version text as an ANSI string plus the licence number, and writes a serial and
    ''' a key into the two buffers.
    ''' </summary>
    <DllImport("CoreSys.dll", EntryPoint:="GenerateSerialAndKey", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GenerateSerialAndKey(<MarshalAs(UnmanagedType.LPStr)> version As String, lic As Integer, outSerial As StringBuilder, outKey As StringBuilder)
    End Sub

    ''' <summary>
    ''' Appends one timestamped line tagged [startc] to log_debug.txt beside the executable. Any I/O
    ''' error is swallowed, so logging can never abort startup.
    ''' </summary>
    Private Sub LogLocal(msg As String)
        Try
            IO.File.AppendAllText(
                IO.Path.Combine(Application.StartupPath, "log_debug.txt"),
                DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " - [startc] " & msg & vbCrLf
            )
        Catch
        End Try
    End Sub
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Loads the database and photo paths, then the startup settings. A missing paths row returns
    ''' False at once. A missing settings row sets False but keeps the paths already stored. Returns
    ''' True only when both rows were read without an exception.
    ''' </summary>
    Public Function inicio(dor As startc) As Boolean
        Dim OK As Boolean = False
        LogLocal("inicio() comenzado")
        Try
            LogLocal("Llamando a Conectam()...")
            Conectam()
            LogLocal("Conectam() finalizado")

            ' Leer ruta
            Dim buff As New StringBuilder(255)
            LogLocal("Llamando a GetQryRuta()...")
            GetQryRuta(buff)
            LogLocal("GetQryRuta() finalizado")
            ' Null characters from the native buffer would end up inside the SQL text, so they are
            ' removed and the text is trimmed before it becomes a command.
            Dim sqlstring As String = buff.ToString().Replace(vbNullChar, "").Trim()
            buff.Clear()

            LogLocal("Ejecutando consulta de ruta...")
            Using com As New OleDbCommand(sqlstring, connm)
                sqlstring = String.Empty
                Using rd As OleDbDataReader = com.ExecuteReader()
                    If rd.Read() Then
                        Loginp.pathbd = Funciones.Descifrar(rd("ruta").ToString())
                        Loginp.pathfot = Funciones.Descifrar(rd("foto").ToString())
                        OK = True
                    Else
                        LogLocal("No se pudo leer la ruta")
                        ' This early return still passes through Finally, so connm is closed by
                        ' Dconm.
                        Return False
                    End If
                End Using
            End Using
            LogLocal("Consulta de ruta finalizada")

            ' Leer ajustes iniciales
            Dim buff2 As New StringBuilder(255)
            LogLocal("Llamando a GetQryAjustes()...")
            GetQryAjustes(buff2)
            LogLocal("GetQryAjustes() finalizado")
            Dim sqlstring2 As String = buff2.ToString().Replace(vbNullChar, "").Trim()
            buff2.Clear()

            LogLocal("Ejecutando consulta de ajustes...")
            Using cm As New OleDbCommand(sqlstring2, connm)
                sqlstring2 = String.Empty
                Using rd2 As OleDbDataReader = cm.ExecuteReader()
                    If rd2.Read() Then
                        ' “iniciado” (0 = aplicación no iniciada, 1 = ya iniciada)
                        Dim aux As String = Funciones.Descifrar(rd2("iniciado").ToString())
                        ' Empty or non-numeric decrypted text falls back to 0, meaning not yet
                        ' started. For example, "1" gives 1 and "abc" gives 0.
                        If String.IsNullOrEmpty(aux) Then
                            Loginp.ini = 0
                        Else
                            Dim o As Integer = 0
                            If Integer.TryParse(aux, o) Then
                                Loginp.ini = o
                            Else
                                Loginp.ini = 0
                            End If
                        End If
                        ' Ajustes saves imp as 0 (no printing), 1 (58 mm) or 2 (80 mm); "no", the
                        ' first-run value, reads as 0.
                        Loginp.imp = If(rd2("imp").ToString().ToLower() = "no", 0, CInt(rd2("imp")))
                        ' A NULL nimp becomes an empty string instead of throwing.
                        Loginp.nimp = If(IsDBNull(rd2("nimp")), "", rd2("nimp").ToString())

                    Else
                        LogLocal("No se pudieron leer los ajustes")
                        OK = False
                    End If
                End Using
            End Using
            LogLocal("Consulta de ajustes finalizada")

        Catch ex As Exception
            LogLocal("Excepción en inicio(): " & ex.Message)
            MsgBox("Error al inicializar el sistema: " & ex.Message, MsgBoxStyle.Critical)
            OK = False
        Finally
            Dconm()
        End Try

        Return OK
    End Function


    ''' <summary>
    ''' Shorter variant of inicio that reads only the started flag from the settings row. Returns
    ''' True when the row exists and False when it is missing or on any error, with connm closed in
    ''' Finally.
    ''' </summary>
    Public Function terminal(dor As startc) As Boolean
        Dim ok As Boolean = False
        Try
            Conectam()

            ' Leer ajustes iniciales
            Dim buff As New StringBuilder(255)
            GetQryAjustes(buff)
            Dim sqlstring As String = buff.ToString().Replace(vbNullChar, "").Trim()
            buff.Clear()

            Using cmd As New OleDbCommand(sqlstring, connm)
                sqlstring = String.Empty
                Using rd As OleDbDataReader = cmd.ExecuteReader()
                    If rd.Read() Then
                        ' Así levanto 'iniciado'
                        Dim aux As String = Funciones.Descifrar(rd("iniciado").ToString())
                        If String.IsNullOrEmpty(aux) Then
                            Loginp.ini = 0
                        Else
                            Dim o As Integer = 0
                            If Integer.TryParse(aux, o) Then
                                Loginp.ini = o
                            Else
                                Loginp.ini = 0
                            End If
                        End If
                        ok = True
                    Else
                        ok = False
                    End If
                End Using
            End Using

        Catch ex As Exception
            MsgBox("Error al inicializar el sistema: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dconm()
        End Try

        Return ok
    End Function
    ''' <summary>
    ''' Reads the licence row, computes the serial, checks the stored key and loads the per-machine
    ''' table. Returns the number of machine rows whose muni is "1". It returns 0 both when there is
    ''' no licence row and on any exception, so 0 alone does not tell the two apart. Dcon in Finally
    ''' runs on every exit, including the early Return.
    ''' </summary>
    Public Function Licencia(dor As startc) As Integer
        Try
            Conecta()
            Dim lic As New Llicencia()

            ' Consulta de datos de licencia
            Dim buff As New StringBuilder(255)
            GetQryMaceta(buff)
            ' Square-bracket identifier quoting in the supplied text becomes MySQL backtick
            ' quoting. For example, [tabla] turns into `tabla`.
            Dim sqlstring As String = buff.ToString().Replace(vbNullChar, "").Trim().Replace("[", "`").Replace("]", "`")
            buff.Clear()

            Dim com As New MySqlCommand(sqlstring, conn)
            sqlstring = String.Empty

            Dim l1 As String = ""
            Dim l2 As Integer = 0
            Dim l3 As Integer = 0
            Dim l4 As Integer = 0
            Dim l5 As Double = 0
            Dim l6 As Integer = 0
            Dim l7 As String = ""
            Dim l8 As String = ""
            Dim l9 As String = ""
            Dim lclienteExiste As Boolean = False ' Verificar si el cliente existe

            Using rdr As MySqlDataReader = com.ExecuteReader()
                If rdr.Read() Then
                    lclienteExiste = True
                    l1 = Funciones.Descifrar(rdr("hilo").ToString())
                    ' Each numeric column is decrypted and then converted. Text that is not a
                    ' number throws, and the catch makes the method return 0.
                    l2 = Convert.ToInt32(Funciones.Descifrar(rdr("vaso").ToString()))
                    l3 = Convert.ToInt32(Funciones.Descifrar(rdr("canasto").ToString()))
                    l4 = Convert.ToInt32(Funciones.Descifrar(rdr("paquete").ToString()))
                    l5 = Convert.ToDouble(Funciones.Descifrar(rdr("caja").ToString()))
                    l6 = Convert.ToInt32(Funciones.Descifrar(rdr("fin").ToString()))
                    l7 = Funciones.Descifrar(rdr("lucky").ToString()).Trim()
                    l8 = Funciones.Descifrar(rdr("metro").ToString()).Trim()
                    l9 = Funciones.Descifrar(rdr("arbol").ToString())
                End If
            End Using

            If Not lclienteExiste Then
                Return 0
            End If


            ' Asignación de valores
            Loginp.ver = l1
            Loginp.lic = l2
            Loginp.fin = l3
            Loginp.ema = l4
            Loginp.caja = l5
            Loginp.ultar = l6
            ' The scale setting saved by Ajustes (setup_blz).
            Using rdb As MySqlDataReader = New MySqlCommand("SELECT blz, IFNULL(pre, 0) AS pre FROM licencia WHERE Id=1", conn).ExecuteReader()
                ' IFNULL turns a NULL pre into 0. If no row with Id 1 exists, blz and pre keep
                ' their earlier values.
                If rdb.Read() Then
                    Loginp.blz = Convert.ToInt32(rdb("blz"))
                    Loginp.pre = Convert.ToInt32(rdb("pre"))
                End If
            End Using

            ' Generar Serial y Key
            Dim serialOut As New StringBuilder(255)
            ' Only the serial output is copied into Loginp, after stripping null characters.
            Dim keyOut As New StringBuilder(255)
            GenerateSerialAndKey(Loginp.ver, Loginp.lic, serialOut, keyOut)
            Loginp.ser = serialOut.ToString().Replace(vbNullChar, "").Trim()

            ' Verificar licencia sin guardar clave
            If Dlicencia.VerificarLicencia(l7) Then
                ' A key accepted by Dlicencia.VerificarLicencia overrides the fin value just read
                ' from the licence row.
                Loginp.fin = 1
            Else
                ' Asignar fecha y pin si la aplicación ya fue iniciada
                If Loginp.ini <> 0 Then
                    ' Reached only when the key check fails and Loginp.ini, set by inicio or
                    ' terminal, is nonzero. An empty expiry leaves Loginp.vence unchanged, while
                    ' the pin is always taken.
                    If l8 <> "" Then
                        ' The expiry must be a two-digit day, a two-digit month and a four-digit
                        ' year separated by slashes. Any other shape throws, and the method then
                        ' returns 0 from the catch.
                        Loginp.vence = DateTime.ParseExact(l8, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                    End If
                    Loginp.pin = l9
                End If
            End If

            ' Preparar ControlCpu
            If conn Is Nothing OrElse conn.State <> ConnectionState.Open Then
                ' Opens conn again if it is missing or not open before the machine query runs.
                Conecta()
            End If

            Dim dtCpu As New DataTable()
            dtCpu.Columns.Add("grano", GetType(String))
            dtCpu.Columns.Add("river", GetType(String))
            dtCpu.Columns.Add("muni", GetType(String))
            dtCpu.Columns.Add("mozo", GetType(String))

            Dim sb As New StringBuilder(255)
            GetQryNucleo(sb)
            Dim sql As String = sb.ToString().Replace(vbNullChar, "").Trim().Replace("[", "`").Replace("]", "`")
            sb.Clear()

            Dim cmd As New MySqlCommand(sql, conn)
            sql = String.Empty
            Dim rdrx As MySqlDataReader = cmd.ExecuteReader()
            While rdrx.Read()
                Dim row As DataRow = dtCpu.NewRow()
                row("grano") = Funciones.Descifrar(rdrx("grano").ToString())
                row("river") = Funciones.Descifrar(rdrx("river").ToString())
                row("muni") = Funciones.Descifrar(rdrx("muni").ToString())
                row("mozo") = Funciones.Descifrar(rdrx("mozo").ToString())
                dtCpu.Rows.Add(row)
            End While
            rdrx.Close()

            ' Obtener inf. CPU-Name
            GetProcInfo()
            Loginp.equipo = My.Computer.Name
            Loginp.cpuid = CPUID

            ' Counts the machine rows whose muni is "1"; this count is what the method returns.
            Dim length As Integer = dtCpu.Select("muni='1'").Length

            Loginp.serverok = 0
            ' Finds this machine's row by name. Single quotes are doubled for the DataTable
            ' filter, so a name like CAJA'2 becomes river='CAJA''2'. Loginp.hab becomes 1 if the
            ' first match has muni "1", 0 if it has anything else, and -1 if the machine is not
            ' listed.
            Dim rowsCpu = dtCpu.Select("river='" & My.Computer.Name.Replace("'", "''") & "'")
            If rowsCpu.Length > 0 Then
                Dim muniVal As Integer = If(rowsCpu(0)("muni").ToString() = "1", 1, 0)
                Loginp.hab = muniVal
            Else
                Loginp.hab = -1
            End If

            dtCpu.Dispose()
            dtCpu = Nothing

            Return length

        Catch ex As Exception
            MsgBox("Error al obtener datos de Licencia/CPU: " & ex.Message, MsgBoxStyle.Critical)
            Return 0
        Finally
            Dcon()
        End Try
    End Function


    Public Function User_cpu(ul As Dlogin) As MySqlDataReader
        Conecta()
        Try
            Dim sb As New StringBuilder(255)
            GetQryUserCpu(sb)
            Dim sql As String = sb.ToString().Replace(vbNullChar, "").Trim().Replace("[", "`").Replace("]", "`")
            sb.Clear()
            Dim cmd As New MySqlCommand(sql, conn)
            sql = String.Empty
            cmd.Parameters.AddWithValue("@user", Funciones.Cifrar(CPUID))
            Return cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            MsgBox("Error en User_cpu: " & ex.Message, MsgBoxStyle.ApplicationModal)
            Dcon()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Fills CPUType and CPUID from the Win32_Processor WMI class. With several processors the loop
    ''' keeps the last one's values, and a missing property gives an empty string.
    ''' </summary>
    Private Sub GetProcInfo()
        Try
            ' Primer intento con System.Management
            wmi = New System.Management.ManagementClass("Win32_Processor")
            Mobjs = wmi.GetInstances()

            For Each Mobj In Mobjs
                CPUType = If(Mobj("Name") IsNot Nothing, Mobj("Name").ToString(), "")
                CPUID = If(Mobj("ProcessorID") IsNot Nothing, Mobj("ProcessorID").ToString(), "")
            Next
            Mobjs.Dispose()
            wmi.Dispose()

        Catch ex As Exception
            ' Si falla, usa el registro de Windows como fallback
            Try
                ' Used only when WMI throws. Reads processor 0's registry entry, with "Unknown"
                ' and "CPU_GENERIC" as defaults for absent values. If the key itself is missing,
                ' both fields stay as they were.
                Dim key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("HARDWARE\DESCRIPTION\System\CentralProcessor\0")
                If key IsNot Nothing Then
                    CPUType = key.GetValue("ProcessorNameString", "Unknown").ToString()
                    CPUID = key.GetValue("Identifier", "CPU_GENERIC").ToString()
                    key.Close()
                End If
            Catch
                ' Fallback final si todo falla
                If String.IsNullOrEmpty(CPUID) Then CPUID = My.Computer.Name
                If String.IsNullOrEmpty(CPUType) Then CPUType = "Unknown"
            End Try
        End Try
    End Sub


End Class
