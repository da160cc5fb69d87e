Imports System.IO
Imports MiniMarket_Monitor.Conect
Imports MySql.Data.MySqlClient
Imports Newtonsoft.Json.Linq
Imports System.Security.Cryptography
Imports System.Management
Imports System.Text
Imports System.Text.Json
Imports System.Net.Http



Public Class Dlicencia
    Inherits Conect
    'varios
    Private l_id As Integer
    Private l_ver As String
    Private l_ser As String
    Private l_lic As Integer
    Private l_pin As String
    Private l_fin As Integer
    Private l_ini As Integer
    Private l_caj As Double

    Private l_sql As String
    Public Const MAX_INTENTOS As Integer = 5
    Public Const INTERVALO_HORAS As Double = 3
    Private Const FORMATO_TS As String = "yyyy-MM-dd HH:mm:ss"

    Public Sub New(ser As String, pin As String)
        l_ser = ser
        l_pin = pin
    End Sub
    Public Sub New(id As Integer)
        l_id = id
    End Sub
    Public Sub New(tot As Double)
        l_caj = tot
    End Sub
    Public Sub New(fin As Integer, ini As Integer)
        l_fin = fin
        l_ini = ini
    End Sub
    Public Sub New(fin As Integer, pin As String)
        l_fin = fin
        l_pin = pin
    End Sub
    Public Sub New(fin As Integer, ini As Integer, pin As String)
        l_fin = fin
        l_ini = ini
        l_pin = pin
    End Sub
    Public Sub New()
    End Sub


    Public Property IdLic() As Integer
        Get
            Return l_id
        End Get
        Set(ByVal Value As Integer)
            l_id = Value
        End Set
    End Property
    Public Property LcLic() As Integer
        Get
            Return l_lic
        End Get
        Set(ByVal Value As Integer)
            l_lic = Value
        End Set
    End Property


    Public Property LicVer() As String
        Get
            Return l_ver
        End Get
        Set(ByVal Value As String)
            l_ver = Value
        End Set
    End Property
    Public Property LicSer() As String
        Get
            Return l_ser
        End Get
        Set(ByVal Value As String)
            l_ser = Value
        End Set
    End Property
    Public Property LicPin() As String
        Get
            Return l_pin
        End Get
        Set(ByVal Value As String)
            l_pin = Value
        End Set
    End Property
    Public Property LicFin() As Integer
        Get
            Return l_fin
        End Get
        Set(ByVal Value As Integer)
            l_fin = Value
        End Set
    End Property
    Public Property LicIni() As Integer
        Get
            Return l_ini
        End Get
        Set(ByVal Value As Integer)
            l_ini = Value
        End Set
    End Property
    Public Property Liccaj() As Double
        Get
            Return l_caj
        End Get
        Set(ByVal Value As Double)
            l_caj = Value
        End Set
    End Property

    Public Function Update_licencia(dor As Dlicencia) As Boolean
        Dim ret As Boolean = False ' Inicializamos el resultado de la función en False
        Try ' Controlamos errores con Try-Catch

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS LOCAL
            ' -----------------------------------------------------------
            Conecta(False) ' Conectamos a la base principal con charset normal (False)

            ' -----------------------------------------------------------
            ' 2. PREPARAR LOS DATOS DE LA LICENCIA
            ' -----------------------------------------------------------
            ' Sumar 30 días a la fecha actual para calcular la renovación
            Loginp.vence = Date.Now.AddDays(30)
            Dim venc As String = Funciones.Cifrar(Loginp.vence.ToString("dd/MM/yyyy"))  ' Fecha vencimiento cifrada

            ' -----------------------------------------------------------
            ' 3. PREPARAR LA CONSULTA SQL LOCAL (UPDATE EN MACETA)
            ' -----------------------------------------------------------
            Dim query As String    ' Declaramos variable para almacenar la consulta

            query = "UPDATE maceta SET lucky=@ser , metro=@fe , arbol=@pin WHERE id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 4. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@ser", Funciones.Cifrar(LicSer))
                cmd.Parameters.AddWithValue("@fe", Funciones.Cifrar(Loginp.vence.ToString("dd/MM/yyyy")))
                cmd.Parameters.AddWithValue("@pin", Funciones.Cifrar(LicPin))

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 5. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dcon() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 6. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función Update_licencia
    Public Function ultart(dor As Dlicencia) As Boolean
        Dim ret As Boolean = False ' Inicializamos el resultado en False

        Dim fin As Integer = Loginp.ultar + 1

        Try ' Controlamos errores en todo el bloque

            ' -----------------------------------------------------------
            ' ACTUALIZAR LICENCIA EN LA TABLA maceta
            ' -----------------------------------------------------------
            Conecta(False) ' Conectamos a la base principal

            Dim query As String = "UPDATE maceta SET fin=@fin WHERE id=1" ' Consulta de actualización con parámetros

            ' Creamos nuevo comando para maceta
            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@fin", Funciones.Cifrar(CStr(fin)))

                If cmd.ExecuteNonQuery() Then ' Verificamos si afectó filas
                    ret = True ' Si sí, retorno será Verdadero
                End If ' Fin If

            End Using ' Libera memoria del comando
            'llegar al fin
            Loginp.ultar = fin

        Catch ex As Exception ' Captura cualquier error

            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical) ' Muestra mensaje de error
            ret = False ' Forzamos el retorno como falso

        Finally ' Siempre se ejecuta

            Dcon() ' Cerramos conexión a la base

        End Try ' Fin Try

        Return ret ' Retornamos resultado de ret
    End Function              ' Fin de la función ultart
    Public Function Fin_licencia(dor As Dlicencia) As Boolean
        Dim ret As Boolean = False   ' Inicializamos el resultado en False

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS LOCAL
            ' -----------------------------------------------------------
            Conecta(False) ' Conectamos a la base principal con charset normal (False)

            ' -----------------------------------------------------------
            ' 2. PREPARAR LA CONSULTA SQL LOCAL (UPDATE EN MACETA)
            ' -----------------------------------------------------------
            Dim query As String    ' Declaramos variable para almacenar la consulta

            query = "UPDATE maceta SET canasto=@fin WHERE id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@fin", Funciones.Cifrar(CStr(1)))

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dcon() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 5. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función Fin_licencia
    Public Function t_caja(dor As Dlicencia) As Boolean
        Dim ret As Boolean = False   ' Inicializamos el resultado en False

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS LOCAL
            ' -----------------------------------------------------------
            Conecta(False) ' Conectamos a la base principal con charset normal (False)

            ' -----------------------------------------------------------
            ' 2. PREPARAR LA CONSULTA SQL LOCAL (UPDATE EN MACETA - ACTUALIZAR IMPORTE DE CAJA)
            ' -----------------------------------------------------------
            Dim query As String    ' Declaramos variable para almacenar la consulta

            query = "UPDATE maceta SET caja=@fin WHERE id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@fin", Funciones.Cifrar(CStr(Liccaj)))

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    MsgBox("El Importe de Caja se ha guardado con EXITO", MsgBoxStyle.ApplicationModal) ' Mostramos mensaje de éxito al usuario
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al modificar el Importe de caja: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dcon() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 5. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función t_caja
    Public Function setup_ema(dor As Dlicencia) As Boolean
        Dim ret As Boolean = False   ' Inicializamos el resultado en False

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS LOCAL
            ' -----------------------------------------------------------
            Conecta(False) ' Conectamos a la base principal con charset normal (False)


            Dim query As String = "UPDATE maceta SET paquete=@fin WHERE Id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@fin", Funciones.Cifrar(CStr(IdLic)))

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al modificar la Configuración: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dcon() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 5. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función setup_ema
    Public Function setup_blz(dor As Dlicencia) As Boolean
        Dim ret As Boolean = False   ' Inicializamos el resultado en False

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS LOCAL
            ' -----------------------------------------------------------
            Conecta(False) ' Conectamos a la base principal con charset normal (False)


            Dim query As String = "UPDATE licencia SET blz=@fin, pre=@pre WHERE Id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@fin", LicFin)
                cmd.Parameters.AddWithValue("@pre", LicIni)

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al modificar la Configuración de la balanza: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dconx() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 5. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función setup_blz
    Public Function setup(dor As Dlicencia) As Boolean
        Dim ret As Boolean = False   ' Inicializamos el resultado en False

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS DE AJUSTES
            ' -----------------------------------------------------------
            Conectam() ' Conectamos a la base de ajustes


            Dim query As String = "UPDATE Ajustes SET imp=@imp, nimp=@nimp WHERE Id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New OleDb.OleDbCommand(query, connm)
                cmd.Parameters.AddWithValue("@imp", LicFin)
                cmd.Parameters.AddWithValue("@nimp", LicPin)

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al modificar la Configuración de la impresora: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dconm() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 5. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función setup
    Public Function iniciado() As Boolean
        Dim ret As Boolean = False   ' Inicializamos el resultado en False

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS DE AJUSTES
            ' -----------------------------------------------------------
            Conectam() ' Conectamos a la base de ajustes


            Dim query As String = "UPDATE Ajustes SET iniciado=@ini WHERE id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New OleDb.OleDbCommand(query, connm)
                cmd.Parameters.AddWithValue("@ini", Funciones.Cifrar("1"))

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    Loginp.ini = 1
                    MsgBox("La configuración se ha guardado con EXITO", MsgBoxStyle.ApplicationModal) ' Mostramos mensaje de éxito al usuario
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al iniciar el sistema: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dconm() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 5. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función iniciado
    Public Sub dolar()

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS DE AJUSTES
            ' -----------------------------------------------------------
            Conectam() ' Conectamos a la base de ajustes


            Dim query As String = "UPDATE Ajustes SET dolar=@dol WHERE id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New OleDb.OleDbCommand(query, connm)
                cmd.Parameters.AddWithValue("@dol", Loginp.Dolar)

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al Registrar orecio del dolar " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dconm() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

    End Sub
    Public Function lic_num(lic As Integer) As Boolean
        Dim ret As Boolean = False   ' Inicializamos el resultado en False

        Try ' Controlamos errores

            ' -----------------------------------------------------------
            ' 1. CONEXIÓN A LA BASE DE DATOS LOCAL
            ' -----------------------------------------------------------
            Conecta(False) ' Conectamos a la base principal con charset normal (False)

            Dim query As String    ' Declaramos variable para almacenar la consulta

            query = "UPDATE maceta SET lice=@ini, final=1 WHERE id=1" ' Consulta de actualización con parámetros

            ' -----------------------------------------------------------
            ' 3. EJECUTAR CONSULTA LOCAL Y VALIDAR RESULTADO
            ' -----------------------------------------------------------
            Using cmd As New MySqlCommand(query, conn)
                cmd.Parameters.AddWithValue("@ini", Funciones.Cifrar(CStr(lic)))

                If cmd.ExecuteNonQuery() Then ' Ejecutamos el comando y verificamos si afectó filas
                    ret = True ' Si afectó filas, el resultado es True
                End If ' Fin del If de validación

            End Using ' Fin del bloque Using (Libera la memoria del comando automáticamente)

            ' -----------------------------------------------------------
            ' 4. MANEJO DE EXCEPCIONES Y MUESTRA DE ERRORES
            ' -----------------------------------------------------------
        Catch ex As Exception ' Capturamos cualquier error ocurrido en el bloque Try
            MsgBox("Error al modificar la Licencia: " & ex.Message, MsgBoxStyle.Critical) ' Mostramos el mensaje de error
            ret = False ' Forzamos retorno como False por seguridad

        Finally ' Bloque que se ejecuta siempre, haya error o no
            Dcon() ' Cerramos la conexión a la base de datos local

        End Try ' Fin del bloque Try-Catch

        ' -----------------------------------------------------------
        ' 5. RETORNAR EL RESULTADO DE LA OPERACIÓN
        ' -----------------------------------------------------------
        Return ret ' Retornamos Verdadero o Falso
    End Function              ' Fin de la función lic_num
    'Funcion para guardar el logo
    Public Function logo(ByVal foto As Byte()) As Boolean
        Dim ok As Boolean
        Try

            Conecta(False)

            Dim sqlac As String = "UPDATE maceta SET logo = @logo WHERE id = 1"
            Using cmd As New MySqlCommand(sqlac, conn)

                cmd.Parameters.Add("@logo", MySqlDbType.Blob).Value = foto

                If cmd.ExecuteNonQuery() > 0 Then

                    MsgBox("✅ El logo se ha guardado correctamente", MsgBoxStyle.Information, "Éxito")
                    ok = True

                End If

            End Using

        Catch ex As Exception
            MsgBox("Error al guardar el logo: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Throw
        Finally
            Dcon()
        End Try

        Return ok
    End Function
    Public Function verlogo() As Image
        Try
            Conecta(False)

            Dim query As String = "SELECT logo FROM maceta WHERE Id = 1"

            Using cmd As New MySqlCommand(query, conn)

                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    If reader.Read AndAlso Not IsDBNull(reader("logo")) Then
                        Dim imageBytes As Byte() = DirectCast(reader("logo"), Byte())

                        If imageBytes IsNot Nothing AndAlso imageBytes.Length > 0 Then
                            Return Image.FromStream(New MemoryStream(imageBytes))
                        End If

                    End If
                End Using

            End Using

            Return Nothing

        Catch ex As Exception
            Throw
        Finally
            Dcon()
        End Try
    End Function
    Public Function ObtenerLogoBytes() As Byte()
        Try
            Conecta(False)

            Const sql As String = "SELECT logo FROM maceta WHERE id = 1"

            Using cmd As New MySqlCommand(sql, conn)
                Using dr = cmd.ExecuteReader()
                    If dr.Read AndAlso Not IsDBNull(dr("logo")) Then
                        Dim logoBytes As Byte() = DirectCast(dr("logo"), Byte())
                        Return logoBytes
                    End If
                End Using
            End Using

            Return Nothing
        Catch ex As Exception
            Throw
        Finally
            Dcon()
        End Try
    End Function

    'FUNCIONES PARA CONECTAR CON EL SERVIDOR DE LICENCIAS
    Private Sub InsertarFilaServidor(serial As String, cli As String, equ As String)
        Dim sis As String = "Minimarket MU"
        Dim fecha As String = Date.Now.ToString("yyyy-MM-dd")

        Dim sql As String = "INSERT INTO servidores (sistema, cliente, fecha, serie, lic, final, equipo, serial, hab) " &
                            "VALUES (@sis, @cliente, @fecha, @serie, @lic, @fin, @equipo, @serial, @hab)"
        Using cmd As New MySqlCommand(sql, connq)
            cmd.Parameters.AddWithValue("@sis", sis)
            cmd.Parameters.AddWithValue("@cliente", cli)
            cmd.Parameters.AddWithValue("@fecha", fecha)
            cmd.Parameters.AddWithValue("@serie", Loginp.ser)
            cmd.Parameters.AddWithValue("@lic", 3)
            cmd.Parameters.AddWithValue("@fin", Loginp.fin)
            cmd.Parameters.AddWithValue("@equipo", equ)
            cmd.Parameters.AddWithValue("@serial", serial)
            cmd.Parameters.AddWithValue("@hab", 1)
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    Public Function ConsultarEstado(ByVal serial As String) As Integer
        If String.IsNullOrEmpty(Loginp.ser) Then Return 0
        Conectaq()
        Try
            Dim serverDate As DateTime = DateTime.Now.Date
            Dim sqlDate As String = "SELECT CURRENT_DATE()"
            Using cmdDate As New MySqlCommand(sqlDate, connq)
                Dim resultDate = cmdDate.ExecuteScalar()
                If resultDate IsNot Nothing AndAlso Not IsDBNull(resultDate) Then
                    serverDate = Convert.ToDateTime(resultDate)
                End If
            End Using

            Dim sql As String = "SELECT id, serie, hab, final, fecha, cliente, equipo FROM servidores WHERE serial=@serial ORDER BY id DESC"
            Dim cmd As New MySqlCommand(sql, connq)
            cmd.Parameters.AddWithValue("@serial", serial)

            Dim found As Boolean = False
            Dim serieMatch As Boolean = False
            Dim estado As Integer = 0
            Dim latestId As Long = 0
            Dim latestFin As Integer = 0
            Dim latestFecha As DateTime = serverDate
            Dim latestCli As String = ""
            Dim latestEqu As String = ""

            Using dr As MySqlDataReader = cmd.ExecuteReader()
                While dr.Read()
                    found = True
                    Dim serieDB As String = dr("serie").ToString().Trim()
                    Dim habDB As Integer = Convert.ToInt32(dr("hab"))
                    Dim finDB As Integer = If(IsDBNull(dr("final")), 0, Convert.ToInt32(dr("final")))
                    Dim fechaDB As DateTime = If(IsDBNull(dr("fecha")), serverDate, Convert.ToDateTime(dr("fecha")))

                    If Not serieMatch AndAlso serieDB.Equals(Loginp.ser, StringComparison.OrdinalIgnoreCase) Then
                        serieMatch = True
                        estado = habDB
                    End If

                    If latestId = 0 Then
                        latestId = Convert.ToInt64(dr("id"))
                        latestFin = finDB
                        latestFecha = fechaDB
                        latestCli = If(IsDBNull(dr("cliente")), "", dr("cliente").ToString())
                        latestEqu = If(IsDBNull(dr("equipo")), My.Computer.Name, dr("equipo").ToString())
                    End If
                End While
            End Using

            If Not found Then
                InsertarFilaServidor(serial, "Cliente MiniMarket", My.Computer.Name)
                Return 1
            End If

            If serieMatch Then
                If estado <= 0 Then Return 0
                Return 1
            End If

            If latestFin = 1 OrElse latestFecha.Date < serverDate.Date Then
                InsertarFilaServidor(serial, latestCli, latestEqu)
                Dim sqlUpd As String = "UPDATE servidores SET hab=0 WHERE id=@id"
                Using cmdUpd As New MySqlCommand(sqlUpd, connq)
                    cmdUpd.Parameters.AddWithValue("@id", latestId)
                    cmdUpd.ExecuteNonQuery()
                End Using
                Return 1
            End If

            Return 0
        Catch ex As Exception
            MsgBox("Error al consultar servidor: " & ex.Message, MsgBoxStyle.Critical)
            Return -1
        Finally
            Dconq()
        End Try
    End Function

    Public Sub InsertarNuevo(cli As String, ser As String, equ As String)
        Conectaq()
        Try
            InsertarFilaServidor(ser, cli, equ)
        Catch ex As Exception
            MsgBox("Error al insertar datos: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconq()
        End Try
    End Sub

    Public Sub update_reg(ser As String, fin As Integer, lic As Integer, Optional serieStr As String = "")
        Conectaq()
        Try
            Dim sql As String = "UPDATE servidores SET final=@fin, lic=@lic"
            If Not String.IsNullOrEmpty(serieStr) Then
                sql &= ", serie=@serie"
            End If
            sql &= " WHERE serial=@serial"

            Dim cmd As New MySqlCommand(sql, connq)
            cmd.Parameters.AddWithValue("@fin", fin)
            cmd.Parameters.AddWithValue("@lic", lic)
            If Not String.IsNullOrEmpty(serieStr) Then
                cmd.Parameters.AddWithValue("@serie", serieStr)
            End If
            cmd.Parameters.AddWithValue("@serial", ser)
            cmd.ExecuteNonQuery()
        Catch ex As Exception
            MsgBox("Error al actualizar registro en el servidor de licencias: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconq()
        End Try
    End Sub

    'FUNCIONES PARA VALIDACIÓN LOCAL DE LICENCIAS

    Public Function ObtenerIntentos(ByRef intentos As Integer, ByRef fecha As String) As Boolean
        Dim ret As Boolean = False
        intentos = 0
        fecha = ""

        Try
            Conecta(False)

            Dim sql As String = "SELECT intentos, fecha FROM intentos"
            Using cmd As New MySqlCommand(sql, conn)
                Using dr As MySqlDataReader = cmd.ExecuteReader()
                    If dr.Read() Then
                        Dim tmp As String = Funciones.Descifrar(dr("intentos").ToString())
                        fecha = Funciones.Descifrar(dr("fecha").ToString())

                        If Not Integer.TryParse(tmp, intentos) Then
                            intentos = 0
                        End If
                        ret = True
                    End If
                End Using
            End Using
        Catch ex As Exception
            ret = False
        Finally
            Dcon()
        End Try

        Return ret
    End Function

    Public Function RegistrarFallo(intentos As Integer, fecha As String) As Boolean
        Dim ret As Boolean = False

        Try
            Conecta(False)

            ' Primero borramos registros previos para mantener la tabla mínima
            Dim sqlDel As String = "DELETE FROM intentos"
            Using cmdDel As New MySqlCommand(sqlDel, conn)
                cmdDel.ExecuteNonQuery()
            End Using

            ' Insertamos los valores cifrados
            Dim sql As String = "INSERT INTO intentos (intentos, fecha) VALUES (@int, @fec)"
            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@int", Funciones.Cifrar(intentos.ToString()))
                cmd.Parameters.AddWithValue("@fec", Funciones.Cifrar(fecha))

                If cmd.ExecuteNonQuery() > 0 Then
                    ret = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al registrar fallos en la BD: " & ex.Message, MsgBoxStyle.Critical, "Error de Base de Datos")
            ret = False
        Finally
            Dcon()
        End Try

        Return ret
    End Function


    Public Function ValidarPaseDiario(ByVal cpuid As String) As Boolean
        ' La tabla solo tiene intentos y fecha:
        ' Se evalúa si el reloj del PC fue alterado hacia ATRÁS respecto a la última fecha
        ' de intento registrada.

        Dim dor As New Dlicencia()
        Dim intentos As Integer = 0
        Dim fechaUltimoIntentoStr As String = ""
        Dim exitoObtener As Boolean = dor.ObtenerIntentos(intentos, fechaUltimoIntentoStr)

        ' Intentar parsear la última fecha registrada en la BD
        Dim fechaUltimoIntento As DateTime = DateTime.MinValue
        If exitoObtener AndAlso Not String.IsNullOrEmpty(fechaUltimoIntentoStr) Then
            If Not DateTime.TryParseExact(fechaUltimoIntentoStr, FORMATO_TS, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fechaUltimoIntento) Then
                DateTime.TryParseExact(fechaUltimoIntentoStr, "dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, fechaUltimoIntento)
            End If
        End If

        ' --- Si el reloj de Windows fue retrasado,
        ' la fecha actual será MENOR a la última fecha del contador de fallas
        If fechaUltimoIntento <> DateTime.MinValue AndAlso DateTime.Now < fechaUltimoIntento Then
            MsgBox("Se ha detectado una inconsistencia en la fecha del sistema (reloj alterado). Por favor, configure la fecha y hora correctas en Windows.", MsgBoxStyle.Critical, "Reloj del Sistema Alterado")
            Return False
        End If

        ' Calcular el intervalo de horas desde el último fallo (si hay)
        Dim horasDesdeUltimoFallo As Double = If(fechaUltimoIntento = DateTime.MinValue, Double.MaxValue, (DateTime.Now - fechaUltimoIntento).TotalHours)

        ' Hay menos de 3 horas desde el último registro
        If exitoObtener AndAlso intentos = 0 AndAlso horasDesdeUltimoFallo < INTERVALO_HORAS Then
            Return True
        End If

        ' Si hay fallos en progreso, pero no ha pasado el intervalo de 3 horas
        If exitoObtener AndAlso intentos > 0 AndAlso intentos < MAX_INTENTOS AndAlso horasDesdeUltimoFallo < INTERVALO_HORAS Then
            Return True
        End If


        ' Pasó el intervalo o es la primera vez. Procedemos a consultar el servidor de licencias
        Dim resEstado As Integer = dor.ConsultarEstado(cpuid)
        Dim fechaActualStr = DateTime.Now.ToString(FORMATO_TS)

        If resEstado = 1 Then
            ' El servidor confirma que esta terminal está habilitada -> Resetear fallos a 0
            dor.RegistrarFallo(0, fechaActualStr)
            If intentos >= MAX_INTENTOS Then
                MsgBox("Sistema reactivado exitosamente a través de Internet.", MsgBoxStyle.Information, "Reactivación Exitosa")
            End If
            Return True
        ElseIf resEstado = 0 Then
            ' El servidor indica que la terminal fue deshabilitada
            dor.RegistrarFallo(MAX_INTENTOS, fechaActualStr)
            MsgBox("El servidor ha sido deshabilitado en la nube (licencia vencida o reemplazada). Por favor, contacte al proveedor.", MsgBoxStyle.Critical, "Licencia Deshabilitada")
            Return False
        Else
            ' resEstado = -1 (Fallo de conexión con el servidor)
            ' Incrementamos el contador de fallos.
            Dim nuevosIntentos As Integer = intentos + 1
            dor.RegistrarFallo(nuevosIntentos, fechaActualStr)

            If nuevosIntentos < MAX_INTENTOS Then
                ' Se permite continuar sin aviso
                Return True
            Else
                MsgBox(("Se alcanzó el límite de " & MAX_INTENTOS & " intentos de conexión (aprox. " & (MAX_INTENTOS * INTERVALO_HORAS).ToString("0") & " horas) sin poder validar la licencia en la nube. El sistema se cerrará. Conecte a Internet para reactivarlo."), MsgBoxStyle.Critical, "Sistema Bloqueado")
                Return False
            End If
        End If
    End Function

    Public Function ValidarPaseTerminal() As Boolean
        Dim intentos As Integer = 0
        Dim fecha As String = ""
        If ObtenerIntentos(intentos, fecha) Then
            If intentos >= MAX_INTENTOS Then
                Return False
            End If
        End If
        Return True
    End Function

    ' FUNCIONES DE LICENCIAS OFFLINE

    Public Shared Function ObtenerHardwareID() As String
        Dim cpuId As String = ""
        Dim boardId As String = ""

        Try
            ' Obtener ProcessorID
            Using mc1 As New ManagementClass("Win32_Processor")
                Using moc1 As ManagementObjectCollection = mc1.GetInstances()
                    For Each mo1 As ManagementObject In moc1
                        If mo1("ProcessorID") IsNot Nothing Then
                            cpuId = mo1("ProcessorID").ToString()
                            Exit For
                        End If
                    Next
                End Using
            End Using

            ' Obtener UUID del Hardware
            Using mc2 As New ManagementClass("Win32_ComputerSystemProduct")
                Using moc2 As ManagementObjectCollection = mc2.GetInstances()
                    For Each mo2 As ManagementObject In moc2
                        If mo2("UUID") IsNot Nothing Then
                            boardId = mo2("UUID").ToString()
                            Exit For
                        End If
                    Next
                End Using
            End Using
        Catch ex As Exception
        End Try

        If String.IsNullOrEmpty(cpuId) Then cpuId = "CPU_GENERIC"
        If String.IsNullOrEmpty(boardId) Then boardId = "UUID_GENERIC"

        Dim rawId As String = cpuId & "_" & boardId

        ' Generar el Hash SHA256
        Using sha As System.Security.Cryptography.SHA256 = System.Security.Cryptography.SHA256.Create()
            Dim bytes() As Byte = System.Text.Encoding.UTF8.GetBytes(rawId)
            Dim hash() As Byte = sha.ComputeHash(bytes)

            Dim hwid As String = System.BitConverter.ToString(hash).Replace("-", "").ToUpper()

            ' Retornamos una versión corta (ej: "A1B2-C3D4...") para que sea más legible
            Return hwid.Substring(0, 4) & "-" & hwid.Substring(4, 4) & "-" & hwid.Substring(8, 4) & "-" & hwid.Substring(12, 4)
        End Using
    End Function

    Public Shared Function ObtenerRawCpuId() As String
        Dim cpuId As String = ""
        Try
            Using mc As New ManagementClass("Win32_Processor")
                Using moc As ManagementObjectCollection = mc.GetInstances()
                    For Each mo As ManagementObject In moc
                        If mo("ProcessorID") IsNot Nothing Then
                            cpuId = mo("ProcessorID").ToString()
                            Exit For
                        End If
                    Next
                End Using
            End Using
        Catch ex As Exception
        End Try
        If String.IsNullOrEmpty(cpuId) Then cpuId = "CPU_GENERIC"
        Return cpuId
    End Function

    Public Shared Function VerificarLicencia(ByVal tokenBase64 As String) As Boolean
        Try
            If String.IsNullOrEmpty(tokenBase64) Then Return False

            Dim tokenBytes() As Byte = System.Convert.FromBase64String(tokenBase64)
            Dim tokenJsonString As String = System.Text.Encoding.UTF8.GetString(tokenBytes)
            Dim options As New JsonDocumentOptions With {.AllowTrailingCommas = True}

            Using doc As JsonDocument = JsonDocument.Parse(tokenJsonString, options)
                Dim root = doc.RootElement
                Dim payloadB64 As String = root.GetProperty("payload").GetString()
                Dim signatureB64 As String = root.GetProperty("signature").GetString()
                Dim payloadBytes() As Byte = System.Convert.FromBase64String(payloadB64)
                Dim signatureBytes() As Byte = System.Convert.FromBase64String(signatureB64)
                Dim publicKeyPem As String = "-----BEGIN PUBLIC KEY-----" & vbCrLf &
                                             "MIIBIjANBgkqhkiG9w0BAQEFAAOCAQ8AMIIBCgKCAQEAxJREWfqMNuaNWxZ2fIaA" & vbCrLf &
                                             "Ke1ZauQcaD6t9ZalW1bSZbP1hqjyAh2YglnU8jxYJ18WkALDe4eLVPrv1CGOdwDR" & vbCrLf &
                                             "LUSeSqKDGPZsiR3+UpXneGoBMhJ+IL77gtYcLEy63wTIbgGH2mLrLr5y6PQQ6K1I" & vbCrLf &
                                             "EwIpNF3T5c0wkrbKbmwQcaMeQHMOq4QRiBucz852TU5NWTAs4fm9Kn9Q9W4WeK8F" & vbCrLf &
                                             "jo3ZZJPhwvElUnvpYqvjMu5Xh3S+0chu1Jl3idIm8Ep++Uo7N4aDxICIXH0nbWbj" & vbCrLf &
                                             "Ojt/IttV2KRUl7Th66yYUQZFtZXny2K1Ctdfe/sD9wtEC/xINOvLlh1rv8gPBvtV" & vbCrLf &
                                             "wQIDAQAB" & vbCrLf &
                                             "-----END PUBLIC KEY-----"
                Using rsa As System.Security.Cryptography.RSA = System.Security.Cryptography.RSA.Create()
                    rsa.ImportFromPem(publicKeyPem)
                    Dim isValid As Boolean = rsa.VerifyData(payloadBytes, signatureBytes, System.Security.Cryptography.HashAlgorithmName.SHA256, System.Security.Cryptography.RSASignaturePadding.Pkcs1)

                    If Not isValid Then Return False
                End Using

                Using docPayload As JsonDocument = JsonDocument.Parse(System.Text.Encoding.UTF8.GetString(payloadBytes))
                    Dim payload = docPayload.RootElement
                    Dim cliente As String = payload.GetProperty("cliente").GetString()
                    Dim hwidLic As String = payload.GetProperty("hwid").GetString()
                    Dim vencimientoStr As String = payload.GetProperty("vence").GetString()
                    Dim cantidadLic As Integer = payload.GetProperty("lic").GetInt32()

                    ' Validar HWID (concatenado y comparando sin importar minúsculas/espacios)
                    Dim hardwareLocalHWID As String = Dlicencia.ObtenerHardwareID() & "-" & Loginp.ver
                    If hwidLic.ToUpper().Trim() <> hardwareLocalHWID.ToUpper().Trim() Then Return False

                    ' Validar fecha de expiración estricta
                    Dim fechaVencimiento As Date = Date.ParseExact(vencimientoStr, "yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture)
                    If Date.Today > fechaVencimiento Then Return False

                    ' LLENAR VARIABLES GLOBALES
                    Loginp.lic = cantidadLic
                    Loginp.vence = fechaVencimiento
                    Loginp.ser = "ACTIVADO: " & cliente
                    Loginp.fin = 1

                    Return True
                End Using
            End Using

        Catch ex As Exception
            Return False
        End Try
    End Function

    ' Función para verificar si el ID del servidor (Serie) existe en la base de datos
    Public Function ExisteSerieEnBD(serie As String) As Boolean
        Dim exists As Boolean = False
        Try
            Conectaq()
            Dim sql As String = "SELECT COUNT(*) FROM servidores WHERE sistema=@sis AND serie=@serie"
            Using cmd As New MySqlCommand(sql, connq)
                cmd.Parameters.AddWithValue("@sis", "Minimarket MU")
                cmd.Parameters.AddWithValue("@serie", serie)
                Dim count As Object = cmd.ExecuteScalar()
                exists = (count IsNot Nothing AndAlso Convert.ToInt32(count) > 0)
            End Using
        Catch ex As Exception
            exists = False
        Finally
            Dconq()
        End Try
        Return exists
    End Function

    ' Función para recuperar el Token actual de la base de datos local
    Public Function ObtenerTokenDeBD() As String
        Dim token As String = ""
        Try
            Conecta(False)
            Dim sql As String = "SELECT lucky FROM maceta WHERE id=1"
            Using cmd As New MySqlCommand(sql, conn)
                Using dr As MySqlDataReader = cmd.ExecuteReader()
                    If dr.Read() AndAlso Not IsDBNull(dr("lucky")) Then
                        token = Funciones.Descifrar(dr("lucky").ToString())
                    End If
                End Using
            End Using
        Catch
            token = ""
        Finally
            Dcon()
        End Try
        Return token
    End Function

    Public Function ActivarLicenciaEnBD(ByVal tokenBase64 As String) As Boolean
        ' 1. Verificamos criptográficamente el token y LLENAMOS las variables globales
        If Not VerificarLicencia(tokenBase64) Then
            Return False
        End If

        Dim exito As Boolean = False
        Try
            ' 2. Se guarda el token en la columna 'lucky' y se ACTUALIZA la cantidad de licencias (vaso)
            Conecta(False)
            Dim sql As String = "UPDATE maceta SET lucky=@lucky, vaso=@vaso, metro=@metro, canasto=@canasto WHERE id=1"
            Using cmd As New MySqlCommand(sql, conn)
                cmd.Parameters.AddWithValue("@lucky", Funciones.Cifrar(tokenBase64))
                cmd.Parameters.AddWithValue("@vaso", Funciones.Cifrar(Loginp.lic.ToString())) ' <- Cifrar y Actualizar CANTIDAD LICENCIAS
                cmd.Parameters.AddWithValue("@metro", Funciones.Cifrar(Loginp.vence.ToString("dd/MM/yyyy"))) ' <- Cifrar y Actualizar Vencimiento
                cmd.Parameters.AddWithValue("@canasto", Funciones.Cifrar("1")) ' <- Establecer estado activo
                If cmd.ExecuteNonQuery() Then
                    exito = True
                End If
            End Using

            If exito Then
                ' 3. Se sincroniza el estado en la BD WEB para que el servidor lo reconozca
                Try
                    Dim miCpuId As String = ObtenerRawCpuId()

                    ' UPDATE a la tabla servidores
                    update_reg(miCpuId, 1, Loginp.lic, "")
                Catch ex As Exception
                End Try
            End If

        Catch ex As Exception
            MsgBox("Error al registrar la licencia en la base de datos: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dcon()
        End Try
        Return exito
    End Function

    ' Reemplazar el servidor actual (CPU ID y equipo).
    ' Si es Final, además actualiza la Serie de licencia.
    Public Function ReemplazarServidor(newCpuId As String, newEquipo As String, isFinal As Boolean) As Boolean
        Dim exito As Boolean = False
        Try
            Dim oldCpuId As String = ""


            ' 1. Obtener el CPU ID anterior
            Conecta(False) ' Es método de clase heredada

            Using drNucleo As MySqlDataReader = New MySqlCommand("SELECT grano, mozo FROM nucleo", conn).ExecuteReader()
                While drNucleo.Read()
                    If Funciones.Descifrar(drNucleo("mozo").ToString()) = "1" Then
                        oldCpuId = Funciones.Descifrar(drNucleo("grano").ToString())
                        Exit While
                    End If
                End While
            End Using
            Dcon()

            ' 2. Actualizar Nucleo
            Conecta(False)
            Dim sqlNuc As String = "UPDATE nucleo SET grano=?, river=? WHERE mozo=?"
            Using cmdNuc As New MySqlCommand(sqlNuc, conn)
                cmdNuc.Parameters.AddWithValue("?", Funciones.Cifrar(newCpuId))
                cmdNuc.Parameters.AddWithValue("?", Funciones.Cifrar(newEquipo))
                cmdNuc.Parameters.AddWithValue("?", Funciones.Cifrar("1"))
                cmdNuc.ExecuteNonQuery()
            End Using
            Dcon()

            ' 3. Actualizar Tabla Nube (Servidores)
            ' Sólo actualizamos si logramos obtener el CPU ID anterior de nucleo
            If Not String.IsNullOrEmpty(oldCpuId) Then
                Conectaq()
                Dim sqlWeb As String = "UPDATE servidores SET serial=@newCpu, equipo=@newEqu WHERE serial=@oldCpu"
                Using cmdWeb As New MySqlCommand(sqlWeb, connq)
                    cmdWeb.Parameters.AddWithValue("@newCpu", newCpuId)
                    cmdWeb.Parameters.AddWithValue("@newEqu", newEquipo)
                    cmdWeb.Parameters.AddWithValue("@oldCpu", oldCpuId)
                    cmdWeb.ExecuteNonQuery()
                End Using
                Dconq()
            End If

            ' 4. Modificar la Serial de Maceta (si es Final) basándonos en el Nuevo CPU ID
            If isFinal Then
                Conectaq()
                Dim serieStr As String = ""

                ' Buscamos la serie registrada en la nube para el nuevo CPU ID
                Dim sqlSerie As String = "SELECT serie FROM servidores WHERE serial=@newCpu"
                Using cmdSerie As New MySqlCommand(sqlSerie, connq)
                    cmdSerie.Parameters.AddWithValue("@newCpu", newCpuId)
                    Dim resSerie As Object = cmdSerie.ExecuteScalar()

                    If resSerie IsNot Nothing AndAlso Not IsDBNull(resSerie) Then
                        serieStr = resSerie.ToString()
                    End If
                End Using
                Dconq()

                If Not String.IsNullOrEmpty(serieStr) Then
                    ' Actualizamos el token de maceta
                    Conecta(False)
                    Dim sqlMac As String = "UPDATE maceta SET lucky=? WHERE id=1"
                    Using cmdMac As New MySqlCommand(sqlMac, conn)
                        cmdMac.Parameters.AddWithValue("?", Funciones.Cifrar(serieStr))
                        cmdMac.ExecuteNonQuery()
                    End Using
                    Dcon()
                End If
            End If

            exito = True
        Catch ex As Exception
            MsgBox("Error al reemplazar el servidor: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dcon()
            Dconq()
        End Try
        Return exito
    End Function
End Class
