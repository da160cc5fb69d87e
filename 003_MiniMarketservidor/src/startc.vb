Imports MySql.Data.MySqlClient
Imports System.Management

''' <summary>
''' Startup checks. First it reads paths and settings from the local OleDb database, then the
''' licence and registered machines from MySQL. The SQL text for each query comes from CoreSys.dll,
''' not from this file.
''' </summary>
Public Class startc
    Inherits Conect

    Private ipath As Boolean
    Private wmi As ManagementClass
    Private Mobj As ManagementObject
    Private Mobjs As ManagementObjectCollection
    Private CPUID As String
    Private EQUI As String
    Private CPUType As String

    ' Declaraciones de funciones de la DLL
    <Runtime.InteropServices.DllImport("CoreSys.dll", EntryPoint:="GetQryRuta", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Shared Sub GetQryRuta(buffer As System.Text.StringBuilder)
    End Sub
    <Runtime.InteropServices.DllImport("CoreSys.dll", EntryPoint:="GetQryAjustes", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Shared Sub GetQryAjustes(buffer As System.Text.StringBuilder)
    End Sub
    <Runtime.InteropServices.DllImport("CoreSys.dll", EntryPoint:="GetQryMaceta", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Shared Sub GetQryMaceta(buffer As System.Text.StringBuilder)
    End Sub
    <Runtime.InteropServices.DllImport("CoreSys.dll", EntryPoint:="GetQryNucleo", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Shared Sub GetQryNucleo(buffer As System.Text.StringBuilder)
    End Sub
    <Runtime.InteropServices.DllImport("CoreSys.dll", EntryPoint:="GetQryUserCpu", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Shared Sub GetQryUserCpu(buffer As System.Text.StringBuilder)
    End Sub
    ''' <summary>
    ''' The native side writes into outSerial and outKey, so both builders must have capacity before
    ''' the call.
    ''' </summary>
    <Runtime.InteropServices.DllImport("CoreSys.dll", EntryPoint:="GenerateSerialAndKey", CallingConvention:=Runtime.InteropServices.CallingConvention.Cdecl)>
    Private Shared Sub GenerateSerialAndKey(<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> version As String, lic As Integer, outSerial As System.Text.StringBuilder, outKey As System.Text.StringBuilder)
    End Sub

    ''' <summary>
    ''' Appends to log_debug.txt in the startup folder. Write errors are swallowed so logging can
    ''' never stop startup.
    ''' </summary>
    Private Sub LogLocal(msg As String)
        Try
            System.IO.File.AppendAllText(System.IO.Path.Combine(Application.StartupPath, "log_debug.txt"), DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss") & " - [startc] " & msg & vbCrLf)
        Catch ex As Exception
        End Try
    End Sub

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Returns True only when both the path row and the settings row are read. Any exception shows
    ''' a message and returns False. Dconm closes the local connection on every path.
    ''' </summary>
    Public Function inicio(dor As startc) As Boolean
        Dim result As Boolean = False ' Valor por defecto
        LogLocal("inicio() comenzado")
        Try
            LogLocal("Llamando a Conectam()...")
            Conectam()
            LogLocal("Conectam() finalizado")
            ' Obtener la ruta y ajustes como siempre
            Dim cm As New System.Text.StringBuilder(255)
            LogLocal("Llamando a GetQryRuta()...")
            Call GetQryRuta(cm)
            LogLocal("GetQryRuta() finalizado")
            ' Strips NUL characters left in the native buffer and trims the text before using it
            ' as a query.
            Dim sq As String = cm.ToString.Replace(Chr(0), "").Trim
            cm.Clear()
            LogLocal("Ejecutando consulta de ruta...")
            Using cmd As New OleDb.OleDbCommand(sq, connm)
                sq = String.Empty
                Using dr As OleDb.OleDbDataReader = cmd.ExecuteReader
                    If dr.Read() Then
                        Loginp.pathbd = Descifrar(dr("ruta").ToString)
                        Loginp.pathfot = Descifrar(dr("foto").ToString)
                        result = True
                    Else
                        LogLocal("No se pudo leer la ruta")
                        ' Returning inside Try still runs Finally, so the connection is closed.
                        Return False ' Fallo al obtener datos
                    End If
                End Using
            End Using
            LogLocal("Consulta de ruta finalizada")
            Dim cm1 As New System.Text.StringBuilder(255)
            LogLocal("Llamando a GetQryAjustes()...")
            Call GetQryAjustes(cm1)
            LogLocal("GetQryAjustes() finalizado")
            Dim sq1 As String = cm1.ToString.Replace(Chr(0), "").Trim
            cm1.Clear()
            LogLocal("Ejecutando consulta de ajustes...")
            Using cma1 As New OleDb.OleDbCommand(sq1, connm)
                sq1 = String.Empty
                Using dr1 As OleDb.OleDbDataReader = cma1.ExecuteReader()
                    If dr1.Read Then
                        Dim iniDescifrado As String = Descifrar(dr1("iniciado").ToString)
                        ' ini falls back to 0 when the value is empty or not an integer. Licencia
                        ' treats 0 as not yet licensed and generates a new serial.
                        If String.IsNullOrEmpty(iniDescifrado) Then
                            Loginp.ini = 0 ' Valor predeterminado si está vacío
                        Else
                            Dim iniValue As Integer
                            If Integer.TryParse(iniDescifrado, iniValue) Then
                                Loginp.ini = iniValue
                            Else
                                Loginp.ini = 0 ' Valor predeterminado si no se puede convertir
                            End If
                        End If
                        ' Ajustes saves imp as 0 (no printing), 1 (58 mm) or 2 (80 mm); "no", the
                        ' first-run value, reads as 0.
                        Loginp.imp = If(dr1("imp").ToString.ToLower = "no", 0, CInt(dr1("imp")))

                        Loginp.nimp = If(IsDBNull(dr1("nimp")), "", dr1("nimp").ToString)
                    Else
                        LogLocal("No se pudieron leer los ajustes")
                        ' result may already be True from the path read, so this sets it back to
                        ' False.
                        result = False ' Fallo al obtener ajustes
                    End If
                End Using
            End Using
            LogLocal("Consulta de ajustes finalizada")
        Catch ex As Exception
            LogLocal("Excepción en inicio(): " & ex.Message)
            MsgBox("Error al inicializar el sistema: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Dconm()
        End Try
        Return result
    End Function

    ''' <summary>
    ''' Returns the number of machines with muni '1'. It returns 0 when the licence row is missing
    ''' or any step throws. It must run after inicio because it reads Loginp.ini.
    ''' </summary>
    Public Function Licencia(dor As startc) As Integer
        Try
            Conecta()
            Dim lic As New Llicencia

            ' Obtener consulta 'Maceta' para obtener datos de licencia
            Dim cm As New System.Text.StringBuilder(255)
            Call GetQryMaceta(cm)
            ' Square brackets in the returned text become backticks, the MySQL identifier quote.
            Dim sq As String = cm.ToString.Replace(Chr(0), "").Trim.Replace("[", "`").Replace("]", "`")
            cm.Clear()
            Dim cmd As New MySqlCommand(sq, conn)
            sq = String.Empty
            Dim ver As String = ""
            Dim lic1 As Integer = 0
            Dim fin As Integer = 0
            Dim ema As Integer = 0
            Dim caja As Double = 0
            Dim ultar As Integer = 0
            Dim serietmp As String = ""
            Dim vencetmp As String = ""
            Dim serie As String = ""
            Dim arbol As String = ""
            Dim read As Boolean = False
            ' Obtener y descifrar datos de licencia
            Using dr As MySqlDataReader = cmd.ExecuteReader()
                If dr.Read() Then
                    read = True
                    ver = Descifrar(dr("hilo").ToString)
                    ' Convert.ToInt32 throws on empty or non-numeric text. That goes to Catch, and
                    ' the function returns 0.
                    lic1 = Convert.ToInt32(Descifrar(dr("vaso").ToString))
                    fin = Convert.ToInt32(Descifrar(dr("canasto").ToString))
                    ema = Convert.ToInt32(Descifrar(dr("paquete").ToString))
                    caja = Convert.ToDouble(Descifrar(dr("caja").ToString))
                    ultar = Convert.ToInt32(Descifrar(dr("fin").ToString))
                    serietmp = Descifrar(dr("lucky").ToString).Trim
                    vencetmp = Descifrar(dr("metro").ToString).Trim
                    serie = Descifrar(dr("lucky").ToString) 'serie
                    arbol = Descifrar(dr("arbol").ToString) 'serie de generacion equipo
                End If
            End Using
            ' With no licence row, it returns 0 before touching Loginp. Finally still closes the
            ' connection.
            If read = False Then Return 0
            Loginp.ver = ver
            Loginp.lic = lic1
            Loginp.fin = fin
            Loginp.ema = ema
            Loginp.caja = caja
            Loginp.ultar = ultar
            ' The scale setting saved by Ajustes (setup_blz).
            Using drb As MySqlDataReader = New MySqlCommand("SELECT blz, IFNULL(pre, 0) AS pre FROM licencia WHERE Id=1", conn).ExecuteReader()
                If drb.Read() Then
                    Loginp.blz = Convert.ToInt32(drb("blz"))
                    Loginp.pre = Convert.ToInt32(drb("pre"))
                End If
            End Using

            ' Verificar si la licencia ya está consumida antes de procesar cualquier otra cosa
            If Dlicencia.VerificarLicencia(serietmp) Then
                Loginp.fin = 1 ' Deshabilitar el sistema si la licencia está consumida
            ElseIf Loginp.ini = 0 Then ' Solo realizar la inserción de licencia si el sistema no está licenciado inicialmente

                ' Generar la clave y serie para la actualización de la licencia
                Dim srial1 As String = ""
                Dim kaye As New System.Text.StringBuilder(255)
                Dim maxAttempts As Integer = 0 ' Evitar bucles infinitos

                ' Keeps generating until ExisteSerieEnBD reports the serial as new, up to 5 tries.
                ' After the fifth try the last serial is used even if it already exists.
                Do
                    Dim srial As New System.Text.StringBuilder(255)
                    ' kaye is shared across tries and read only after the loop ends.
                    Call GenerateSerialAndKey(Loginp.ver, Loginp.lic, srial, kaye)
                    srial1 = srial.ToString.Replace(Chr(0), "").Trim
                    maxAttempts += 1

                    ' Verificar si la serie ya existe en la tabla sin levantar un reader adicional en el mismo comando
                Loop While New Dlicencia().ExisteSerieEnBD(srial1) AndAlso maxAttempts < 5 ' Limitar el número de intentos a 5
                Dim key As String = kaye.ToString.Replace(Chr(0), "").Trim
                ' Si encontramos una serie única, actualizar la licencia
                Loginp.ser = srial1
                lic.Update_licencia(srial1, key)

            Else
                ' Si el sistema ya está licenciado, solo actualizar los campos restantes sin insertar
                If vencetmp = "" Then
                Else
                    ' Any format other than exactly dd/MM/yyyy throws, and Licencia returns 0. An
                    ' empty value leaves Loginp.vence unchanged.
                    Loginp.vence = DateTime.ParseExact(vencetmp, "dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                End If
                Loginp.ser = serie
                Loginp.pin = arbol

            End If

            ' Realizar la segunda consulta para obtener el estado de permisos y equipos
            ' Verificar que la conexión a la base de datos esté abierta antes de ejecutar comandos
            If conn Is Nothing OrElse conn.State <> ConnectionState.Open Then
                Conecta()
            End If
            ' Values are decrypted before being added, so the filters below compare plain text.
            Dim dataTable1 As New DataTable()
            dataTable1.Columns.Add("grano", GetType(String))
            dataTable1.Columns.Add("river", GetType(String))
            dataTable1.Columns.Add("muni", GetType(String))
            dataTable1.Columns.Add("mozo", GetType(String))
            Dim cm1 As New System.Text.StringBuilder(255)
            Call GetQryNucleo(cm1)
            Dim sq1 As String = cm1.ToString.Replace(Chr(0), "").Trim.Replace("[", "`").Replace("]", "`")
            cm1.Clear()
            Dim cma1 As New MySqlCommand(sq1, conn)
            sq1 = String.Empty

            ' Llenar la tabla con los datos obtenidos de la segunda consulta
            Dim dr1 As MySqlDataReader = cma1.ExecuteReader()
            While dr1.Read()
                Dim row As DataRow = dataTable1.NewRow()
                row("grano") = Descifrar(dr1("grano").ToString)
                row("river") = Descifrar(dr1("river").ToString)
                row("muni") = Descifrar(dr1("muni").ToString)
                row("mozo") = Descifrar(dr1("mozo").ToString) ' Obtener el estado de permisos
                dataTable1.Rows.Add(row)
            End While
            dr1.Close()

            ' Obtener datos del equipo actual y procesar CPU ID
            Call GetProcInfo()
            Loginp.equipo = My.Computer.Name
            ' CPUID is set only by GetProcInfo, so User_cpu depends on Licencia having run first.
            Loginp.cpuid = CPUID

            ' Filtrar el DataTable para obtener los registros que cumplen con las condiciones
            Dim cantEquipos As Integer = dataTable1.Select("muni='1'").Length
            ' CPUID is inserted into the filter text. For example, for CPUID ABC it counts rows
            ' with grano 'ABC', muni '1' and mozo '1'.
            Dim serverok As Integer = dataTable1.Select($"grano='{CPUID}' AND muni='1' AND mozo='1'").Length
            Loginp.serverok = serverok
            ' Liberar recursos
            dataTable1.Dispose()
            dataTable1 = Nothing

            ' Retornar la cantidad de equipos activos
            Return cantEquipos

        Catch ex As Exception
            MsgBox("Error al obtener datos de Licencia/CPU: " & ex.Message, MsgBoxStyle.Critical)
            Return 0 ' Retornar 0 en caso de error
        Finally
            Dcon()
        End Try
    End Function

    ' Función para obtener datos de usuario y CPU (actualizar BD)
    Public Function User_cpu(ul As Dlogin) As MySqlDataReader

        ' Returns an open reader, or Nothing on error. The caller owns the reader, and closing it
        ' also closes the connection. The @user value is Cifrar applied to CPUID.
        Conecta()
        Dim dr As MySqlDataReader
        Try
            Dim cm1 As New System.Text.StringBuilder(255)
            Call GetQryUserCpu(cm1)
            Dim sq As String = cm1.ToString.Replace(Chr(0), "").Trim.Replace("[", "`").Replace("]", "`")
            cm1.Clear()
            Dim cmd As New MySqlCommand(sq, conn)
            sq = String.Empty
            cmd.Parameters.AddWithValue("@user", Cifrar(CPUID))
            dr = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            MsgBox("Error en User_cpu: " & ex.Message)
            Dcon()
            dr = Nothing
            Return dr
        End Try

        Return dr
    End Function
    ' Método privado para obtener la información del procesador
    Private Sub GetProcInfo()
        ' With several processors, the last instance's Name and ProcessorID are the ones kept.
        wmi = New System.Management.ManagementClass("Win32_Processor")
        Mobjs = wmi.GetInstances
        For Each Mobj In Mobjs
            CPUType = Mobj("Name")
            CPUID = Mobj("ProcessorID")
        Next
        Mobjs.Dispose()
        wmi.Dispose()
    End Sub
End Class
