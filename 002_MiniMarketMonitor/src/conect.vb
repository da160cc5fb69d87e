' Builds and opens the program's database connections from connection strings written by a native
' library, keeping one shared connection of each kind in the class's Shared fields. Each opening
' method calls a native entry point that fills a StringBuilder buffer, then strips null characters
' from the result. It then does one of three things: rewrites the string through DllToMySql for
' the mback and Marketdb connections, patches it for OLE DB for the configuration connection, or
' adds TLS settings through ArmarCadenaQ. The matching D-methods close those connections, and
' because the fields are Shared, every Conect instance works on the same four connections.
Imports System.Runtime.InteropServices
Imports System.Text
Imports MySql.Data.MySqlClient
Imports System.Data
Imports System.Data.OleDb
Imports System.IO
Imports System.Windows.Forms



Public Class Conect

    ''' <summary>
    ''' Shared connection to the mback database, opened by Conecta and closed by Dcon; Conecta
    ''' reuses it while it is open.
    ''' </summary>
    Public Shared conn As MySqlConnection
    ''' <summary>
    ''' Shared OLE DB connection built by Conectam from the GetConnConfig string.
    ''' </summary>
    Public Shared connm As OleDbConnection
    ''' <summary>
    ''' Shared connection to Marketdb using the credentials from GetConnXpert, managed by Conectax
    ''' and Dconx.
    ''' </summary>
    Public Shared connx As MySqlConnection
    ''' <summary>
    ''' Shared connection built from ArmarCadenaQ; Conectaq always replaces it and Dconq disposes it
    ''' and sets it to Nothing.
    ''' </summary>
    Public Shared connq As MySqlConnection


    ' NUEVAS FUNCIONES
    ' Reciben un búfer de caracteres y escriben en él
    <DllImportAttribute("CoreSys.dll", EntryPoint:="GetConnBack", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetConnBack(buffer As StringBuilder)
    End Sub

    ''' <summary>
    ''' Like GetConnBack, these entry points write their string into the caller's StringBuilder,
    ''' whose capacity is the buffer size the native side receives: 512 in the Conecta methods and
    ''' 255 in ArmarCadenaQ.
    ''' </summary>
    <DllImportAttribute("CoreSys.dll", EntryPoint:="GetConnConfig", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetConnConfig(buffer As StringBuilder)
    End Sub

    <DllImportAttribute("CoreSys.dll", EntryPoint:="GetConnXpert", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetConnXpert(buffer As StringBuilder)
    End Sub

    <DllImportAttribute("CoreSys.dll", EntryPoint:="GetConnMySQL", CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Sub GetConnMySQL(buffer As StringBuilder)
    End Sub


    ' Traduce el estilo de cadena que devuelve la DLL ("Server=x;User=y;Pwd=z")
    ' al estilo que exige Connector/NET 8+ ("Server=x;Uid=y;Pwd=z")
    Private Shared Function DllToMySql(raw As String, dbName As String, Optional overrideHost As String = "") As String
        ' Defaults used when the raw string lacks a key; uid and pwd stay empty, and any database
        ' key in raw is ignored because dbName always supplies it.
        Dim server As String = "127.0.0.1"
        Dim port As String = "3306"
        Dim uid As String = ""
        Dim pwd As String = ""

        For Each part As String In raw.Split(";"c)
            Dim t As String = part.Trim()
            If t = "" Then Continue For
            Dim eq As Integer = t.IndexOf("="c)
            ' eq is -1 when there is no '=' and 0 when the entry starts with '=', so both are
            ' skipped; a value containing '=' keeps everything after the first one.
            If eq < 1 Then Continue For
            Dim key As String = t.Substring(0, eq).Trim().ToLower()
            Dim val As String = t.Substring(eq + 1).Trim()
            ' Keys are lowercased so matching ignores case; a repeated key keeps its last value,
            ' and unknown keys are dropped.
            Select Case key
                Case "server", "data source", "host"
                    server = val
                Case "port"
                    port = val
                Case "uid", "user", "user id"
                    uid = val
                Case "pwd", "password"
                    pwd = val
            End Select
        Next

        If Not String.IsNullOrWhiteSpace(overrideHost) Then server = overrideHost

        Dim sslBase As String = "SslMode=Preferred;"
        Dim certFile As String = IO.Path.Combine(Application.StartupPath, "client-cert.pem")
        Dim keyFile As String = IO.Path.Combine(Application.StartupPath, "client-key.pem")
        Dim caFile As String = IO.Path.Combine(Application.StartupPath, "ca.pem")
        ' Client certificate files are added only when all three exist in the application folder;
        ' with any one missing, only SslMode=Preferred is sent.
        If File.Exists(certFile) AndAlso File.Exists(keyFile) AndAlso File.Exists(caFile) Then
            sslBase = $"SslMode=Preferred;SslCert={certFile};SslKey={keyFile};SslCa={caFile};"
        End If

        Return $"Server={server};Port={port};Database={dbName};Uid={uid};Pwd={pwd};{sslBase}"
    End Function

    Public Function Conecta(Optional silent As Boolean = False) As Boolean
        Try
            ' An already open connection is reused as is, so repeated calls do not reconnect.
            If conn IsNot Nothing AndAlso conn.State = ConnectionState.Open Then
                Return True
            End If
            ' A closed or broken previous connection is closed if needed and disposed before being
            ' replaced.
            If conn IsNot Nothing Then
                If conn.State <> ConnectionState.Closed Then conn.Close()
                conn.Dispose()
            End If

            Dim bdserver As String = Loginp.pathbd
            ' pathbd is used as the host only when it looks like a host name; a value such as
            ' "C:\data" or one with a slash falls back to 127.0.0.1.
            If String.IsNullOrEmpty(bdserver) OrElse bdserver.Contains(":\") OrElse bdserver.Contains("/") Then
                bdserver = "127.0.0.1"
            End If

            Dim buf As New StringBuilder(512)
            GetConnBack(buf)
            ' The native side may leave null characters in the buffer, so they are removed before
            ' the empty check.
            Dim raw As String = buf.ToString().Replace(vbNullChar, "").Trim()
            buf.Clear()

            If String.IsNullOrEmpty(raw) Then
                If Not silent Then MsgBox("[Error DLL] GetConnBack no devolvió cadena. Verificar CoreSys.dll.", MsgBoxStyle.Critical)
                Return False
            End If

            Dim cadenaConexion As String = DllToMySql(raw, "mback", bdserver)
            conn = New MySqlConnection(cadenaConexion)
            conn.Open()
            raw = String.Empty
            cadenaConexion = String.Empty
            Return True
        Catch ex As MySqlException
            If Not silent Then MsgBox("[Error MariaDB Back] " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Catch ex As Exception
            If Not silent Then MsgBox("[Error Back] " & ex.GetType().Name & ": " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Returns True only when it closed an open connection; False means nothing was open or Close
    ''' failed. The object is kept, and the next Conecta disposes it before creating a new one.
    ''' </summary>
    Public Function Dcon() As Boolean
        Try
            If conn IsNot Nothing AndAlso conn.State = ConnectionState.Open Then
                conn.Close()
                Return True
            End If
        Catch ex As Exception
            MsgBox($"[Error MariaDB Dcon] {ex.Message}", vbApplicationModal)
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Unlike Conecta, this has no silent flag and does not reuse an open connection: it closes it
    ''' and opens a new one on each call.
    ''' </summary>
    Public Function Conectam() As Boolean
        Try
            If connm IsNot Nothing AndAlso connm.State = ConnectionState.Open Then
                connm.Close()
            End If

            Dim buf As New System.Text.StringBuilder(512)
            GetConnConfig(buf)
            Dim raw As String = buf.ToString().Replace(vbNullChar, "").Trim()
            buf.Clear()

            ' BLOQUE DE SEGURIDAD: Si la cadena está vacía o no tiene el proveedor, no seguimos
            If String.IsNullOrEmpty(raw) OrElse Not raw.Contains("Provider") Then
                ' Reached when the string is empty or lacks "Provider"; that check is
                ' case-sensitive, so a lowercase "provider" is rejected too.
                MsgBox("Error crítico: La DLL no devolvió una cadena de conexión válida.", vbApplicationModal)
                Return False
            End If

            ' Any "{0}" in the native string becomes the application folder, letting the stored
            ' string point at a file beside the executable.
            Dim cadenaConexion As String = raw.Replace("{0}", Application.StartupPath)


            ' The OLE DB Services setting is appended only when no part of the string contains
            ' "services" in any case, so a value from the native side is never overridden.
            If Not cadenaConexion.ToLower().Contains("services") Then
                If Not cadenaConexion.EndsWith(";") Then cadenaConexion &= ";"
                cadenaConexion &= "OLE DB Services=-4;"
            End If

            connm = New OleDbConnection(cadenaConexion)
            raw = String.Empty
            cadenaConexion = String.Empty


            connm.Open()
            Return True
        Catch ex As Exception
            MsgBox($"[Error Access Config] {ex.Message}", vbApplicationModal)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Dcon for connm: True only when an open connection was closed.
    ''' </summary>
    Public Function Dconm() As Boolean

        Try
            If connm IsNot Nothing AndAlso connm.State = ConnectionState.Open Then
                connm.Close()
                Return True
            End If
        Catch ex As Exception
            MsgBox($"[Error Access Dconm] {ex.Message}", vbApplicationModal)
        End Try
        Return False
    End Function


    ''' <summary>
    ''' Same flow as Conecta, but with the GetConnXpert credentials and the Marketdb database.
    ''' </summary>
    Public Function Conectax(Optional silent As Boolean = False) As Boolean ' conexión xpert
        ' Seguimos conectando al mismo Marketdb, pero usando el UID y PWD de Xpert leídos desde la DLL
        Try
            If connx IsNot Nothing AndAlso connx.State = ConnectionState.Open Then
                Return True
            End If
            If connx IsNot Nothing Then
                If connx.State <> ConnectionState.Closed Then connx.Close()
                connx.Dispose()
            End If

            ' Servidor tomado de Loginp.pathbd. Si está vacío o es una ruta, fallback a 127.0.0.1.
            Dim bdserver As String = Loginp.pathbd
            If String.IsNullOrEmpty(bdserver) OrElse bdserver.Contains(":\") OrElse bdserver.Contains("/") Then
                bdserver = "127.0.0.1"
            End If

            Dim buf As New StringBuilder(512)
            GetConnXpert(buf)
            Dim raw As String = buf.ToString().Replace(vbNullChar, "").Trim()
            buf.Clear()
            If String.IsNullOrEmpty(raw) Then
                If Not silent Then MsgBox("[Error DLL] GetConnXpert no devolvió cadena. Verificar CoreSys.dll.", MsgBoxStyle.Critical)
                Return False
            End If

            connx = New MySqlConnection(DllToMySql(raw, "Marketdb", bdserver))
            connx.Open()
            raw = String.Empty
            Return True
        Catch ex As MySqlException
            If Not silent Then MsgBox("[Error MariaDB MiniMarket] " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Catch ex As Exception
            If Not silent Then MsgBox("[Error MiniMarket] " & ex.GetType().Name & ": " & ex.Message, MsgBoxStyle.Critical)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Mirrors Dcon for connx: True only when an open connection was closed, and the object is left
    ''' for Conectax to dispose.
    ''' </summary>
    Public Function Dconx() As Boolean

        Try
            If connx IsNot Nothing AndAlso connx.State = ConnectionState.Open Then
                connx.Close()
                Return True
            End If
        Catch ex As Exception
            MsgBox($"[Error MariaDB Dconx] {ex.Message}", vbApplicationModal)
        End Try
        Return False
    End Function

    ' Cadena al servidor de licencias:
    ' – Lee la cadena desde la DLL (GetConnMySQL) y, si no trae SslMode, exige
    '   cloud-ca.pem y agrega SslMode=VerifyCA + SslCa para validar que
    '   quien responde en ese puerto sea realmente el servidor de licencias.
    Private Shared Function ArmarCadenaQ() As String
        ' Unlike the other builders, this string is not passed through DllToMySql, so host,
        ' database and credentials come entirely from the native side.
        Dim bufM As New StringBuilder(255)
        GetConnMySQL(bufM)
        Dim cadenaQ As String = bufM.ToString().Replace(vbNullChar, "").Trim()
        bufM.Clear()

        ' A string that already sets SslMode or "Ssl Mode", in any case, is returned exactly as
        ' the native side gave it.
        If Not cadenaQ.ToLower().Contains("sslmode") AndAlso Not cadenaQ.ToLower().Contains("ssl mode") Then
            If Not cadenaQ.EndsWith(";") Then cadenaQ &= ";"
            Dim caFile As String = IO.Path.Combine(Application.StartupPath, "cloud-ca.pem")
            Dim certFile As String = IO.Path.Combine(Application.StartupPath, "cloud-cert.pem")
            Dim keyFile As String = IO.Path.Combine(Application.StartupPath, "cloud-key.pem")
            ' Throwing here means no connection is attempted; Conectaq turns it into a message
            ' box, while ObtenerConexionQ passes it to its caller.
            If Not File.Exists(caFile) Then
                Throw New InvalidOperationException("No se encontró cloud-ca.pem: no se puede validar " _
                & "de forma segura la identidad del servidor de licencias. Conexión rechazada " _
                & "para evitar un servidor de licencias falsificado.")
            End If
            ' VerifyCA makes the connector check the server certificate against this CA; a client
            ' certificate is added only when both its cert and key files exist.
            Dim sslQ As String = $"SslMode=VerifyCA;SslCa={caFile};"
            If File.Exists(certFile) AndAlso File.Exists(keyFile) Then
                sslQ &= $"SslCert={certFile};SslKey={keyFile};"
            End If
            cadenaQ &= sslQ
        End If
        Return cadenaQ
    End Function

    Public Function Conectaq() As Boolean
        Try
            ' Unlike Conecta, any previous connection is always closed and disposed, so each call
            ' opens a fresh connection.
            If connq IsNot Nothing Then
                If connq.State = ConnectionState.Open Then connq.Close()
                connq.Dispose()
            End If

            Dim cadenaQ As String = ArmarCadenaQ()
            connq = New MySqlConnection(cadenaQ)
            cadenaQ = String.Empty  ' Para eliminar la cadena de la memoria
            connq.Open()
            Return True
        Catch ex As Exception
            MsgBox("[Error MySQL] " & ex.Message, vbApplicationModal)
            Return False
        End Try
    End Function

    ' Crea una conexión nueva (no usa el singleton `connq`) validando el servidor
    ' contra cloud-ca.pem, para quien la abra y cierre fuera del singleton.
    ' El llamador es responsable de cerrarla.
    Public Shared Function ObtenerConexionQ() As MySqlConnection
        ' Nothing is caught here, so a missing CA file or a failed Open reaches the caller as an
        ' exception.
        Dim conexion As New MySqlConnection(ArmarCadenaQ())
        ' If Open fails, the unopened connection is disposed and the original exception is
        ' rethrown with Throw, keeping its stack trace.
        Try
            conexion.Open()
        Catch
            conexion.Dispose()
            Throw
        End Try
        Return conexion
    End Function

    ''' <summary>
    ''' Returns True even when there was no connection, failing only if Close or Dispose throws, and
    ''' sets connq to Nothing so a later Conectaq starts from scratch.
    ''' </summary>
    Public Function Dconq() As Boolean
        Try
            If connq IsNot Nothing Then
                If connq.State = ConnectionState.Open Then connq.Close()
                connq.Dispose()
                connq = Nothing
            End If
            Return True
        Catch ex As Exception
            MsgBox("[Error MySQL] " & ex.Message, vbApplicationModal)
            Return False
        End Try
    End Function


End Class
