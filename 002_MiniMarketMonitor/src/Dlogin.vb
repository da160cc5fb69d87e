Imports MySql.Data.MySqlClient
''' <summary>
''' Data-access class built on Conect. Each method calls Conecta or Conectax before it uses conn or
''' connx, runs one statement, and calls the matching Dcon or Dconx. Instance fields hold the login
''' and terminal values that the queries read.
''' </summary>
Public Class Dlogin
    Inherits Conect

    Private luser As String
    Private lpass As String
    Private lcpu As String
    Private lequ As String
    Private cpu As String
    Private lser As Integer

    ''' <summary>
    ''' Constructor for credential checks. It sets only luser and lpass, which User_log reads
    ''' through Userlogin and Passlogin.
    ''' </summary>
    Sub New(ByVal user As String, ByVal pass As String)
        luser = user
        lpass = pass
    End Sub
    ''' <summary>
    ''' Sets lcpu, lequ and lser. lcpu is the value that Insertar_cpu writes and that Cant_serv
    ''' leaves out of its count.
    ''' </summary>
    Sub New(ByVal cpu As String, ByVal equ As String, ser As Integer)
        lcpu = cpu
        lequ = equ
        lser = ser
    End Sub
    ''' <summary>
    ''' Sets only lcpu. That is the only field that Insertar_cpu and Cant_serv read from the
    ''' instance.
    ''' </summary>
    Sub New(ByVal cpu As String)
        lcpu = cpu
    End Sub
    Sub New()
    End Sub

    Public Property Userlogin As String
        Get
            Return luser
        End Get
        Set(value As String)
            luser = value
        End Set
    End Property

    Public Property Cpulogin As String
        Get
            Return lcpu
        End Get
        Set(value As String)
            lcpu = value
        End Set
    End Property

    Public Property Passlogin As String
        Get
            Return lpass
        End Get
        Set(value As String)
            lpass = value
        End Set
    End Property
    Public Property Serlogin As Integer
        Get
            Return lser
        End Get
        Set(value As Integer)
            lser = value
        End Set
    End Property

    ''' <summary>
    ''' Looks up vendedores rows where usua and passw both match. The values come from this
    ''' instance's Userlogin and Passlogin, bound as parameters.
    ''' </summary>
    Public Function User_log(ByVal ul As Dlogin) As MySqlDataReader

        ' Conecta is called before the Try. If it throws, the exception reaches the caller without
        ' the message box and without Dcon.
        Conecta(False)
        Try
            Dim consult As String = "SELECT * FROM vendedores WHERE usua=@user AND passw=@pass"
            Dim comm As New MySqlCommand(consult, conn)
            comm.Parameters.AddWithValue("@user", Userlogin)
            comm.Parameters.AddWithValue("@pass", Passlogin)
            ' On success Dcon is not called, and the reader stays open on conn. The caller must
            ' finish and close the reader before conn runs another command, because a
            ' MySqlConnection allows only one open reader at a time.
            Return comm.ExecuteReader() ' Retorna el DataReader con los datos obtenidos
        Catch ex As Exception
            MsgBox("Error al obtener Datos de login: " & ex.Message, MsgBoxStyle.Critical)
            ' On failure the connection is released and Nothing is returned, so callers must test
            ' for Nothing before calling Read.
            Dcon()
            Return Nothing ' En caso de error, retorna Nothing
        End Try
    End Function

    ''' <summary>
    ''' Counts nucleo rows whose grano differs from Cpulogin and whose muni and mozo both equal "1".
    ''' The comparison uses the values after Funciones.Descifrar, which is why every row is copied
    ''' into a local DataTable and filtered there rather than in the SQL WHERE clause.
    ''' </summary>
    Function Cant_serv(ByVal ul As Dlogin) As Integer
        Dim cant As Integer = 0
        Conecta(False)
        Try
            Dim dataTable As New DataTable()
            dataTable.Columns.Add("grano", GetType(String))
            dataTable.Columns.Add("river", GetType(String))
            dataTable.Columns.Add("muni", GetType(String))
            dataTable.Columns.Add("mozo", GetType(String))

            Dim command As New MySqlCommand("SELECT grano, river, muni, mozo FROM nucleo", conn)
            ' Each stored column is passed through Funciones.Descifrar before it goes into the
            ' DataTable, so the Select filter below sees those outputs, not the raw column values.
            Dim reader As MySqlDataReader = command.ExecuteReader()

            While reader.Read()
                Dim row As DataRow = dataTable.NewRow()
                row("grano") = Funciones.Descifrar(reader("grano").ToString())
                row("river") = Funciones.Descifrar(reader("river").ToString())
                row("muni") = Funciones.Descifrar(reader("muni").ToString())
                row("mozo") = Funciones.Descifrar(reader("mozo").ToString())
                dataTable.Rows.Add(row)
            End While

            reader.Close()

            ' Example: take rows with grano A, B and C, where A and B have muni "1" and mozo "1"
            ' and C has mozo "0". With Cpulogin "A", only B matches, so cant is 1.
            cant = dataTable.Select("grano<>'" & Cpulogin & "' AND muni='1' AND mozo='1'").Length

            ' Limpiar el DataTable
            dataTable.Dispose()
            dataTable = Nothing

            ' Returning inside the Try still runs the Finally, so Dcon is called on both paths.
            ' After an exception, cant keeps its last value, 0 unless the count was already
            ' reached.
            Return cant
        Catch ex As Exception
            MsgBox("Error en cantidad de Servidores  " & ex.Message, MsgBoxStyle.ApplicationModal)
        Finally
            Dcon()
        End Try
        Return cant
    End Function

    ''' <summary>
    ''' Returns the logueos rows with cerrado = 0 for the vendor id in Loginp.id, not for any value
    ''' held in this instance.
    ''' </summary>
    Function Select_log(ByVal ul As Dlogin) As MySqlDataReader
        Conectax(False)
        Try
            Dim consult As String = "SELECT * FROM logueos WHERE idv=@ven AND cerrado=@cerrado"
            Dim comm As New MySqlCommand(consult, connx)
            comm.Parameters.AddWithValue("@ven", Loginp.id)
            comm.Parameters.AddWithValue("@cerrado", 0)
            ' Same reader rule as User_log, but on connx. On success Dconx is not called, and the
            ' caller must close the reader when done.
            Return comm.ExecuteReader() ' Retorna el DataReader con los datos obtenidos
        Catch ex As Exception
            MsgBox("Error al obtener Logueos: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing ' En caso de error, retorna Nothing
        End Try
    End Function

    ''' <summary>
    ''' Records a logueos row for Loginp.id with cerrado = 0 and the current time. It also stores
    ''' that time in Loginp.fechalog.
    ''' </summary>
    Function insert_log(ByVal ul As Dlogin) As Boolean
        Dim resp As Boolean = False
        ' The timestamp is formatted once. The string is sent to the INSERT, and CDate parses the
        ' same string back into Loginp.fechalog, so both hold the same value truncated to whole
        ' seconds.
        Dim dia As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Loginp.fechalog = CDate(dia)
        Try
            Conectax(False)
            Dim consult As String = "INSERT INTO logueos (idv, dia, cerrado) VALUES (@ven, @dia, @cerrado)"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@ven", Loginp.id)
                comm.Parameters.AddWithValue("@dia", dia)
                comm.Parameters.AddWithValue("@cerrado", 0)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                ' resp becomes True only when the server reports a row written. An exception shows
                ' a message and yields False. Dconx runs either way.
                If rowsAffected <> 0 Then
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al Insertar Logueo: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            Dconx()
        End Try
        Return resp
    End Function

    ''' <summary>
    ''' Returns every logueos row with cerrado = 0 for all vendors. The same reader and Nothing
    ''' rules as Select_log apply.
    ''' </summary>
    Function Select_logter(ByVal ul As Dlogin) As MySqlDataReader
        Conectax(False)
        Try
            Dim consult As String = "SELECT * FROM logueos WHERE cerrado=@cerrado"
            Dim comm As New MySqlCommand(consult, connx)
            comm.Parameters.AddWithValue("@cerrado", 0)
            Return comm.ExecuteReader()
        Catch ex As Exception
            MsgBox("Error al obtener Logueos del Servidor: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a nucleo row from the serial and equipo arguments, with muni built from "1" and mozo
    ''' from "0", each passed through Funciones.Cifrar. Because mozo is "0", Cant_serv never counts
    ''' this row, but Cant_cpu does.
    ''' </summary>
    Function Insertar_cpu_terminal(ByVal serial As String, ByVal equipo As String) As Boolean

        Dim resp As Boolean = False
        Try
            Conecta(False)
            Dim consult As String = "INSERT INTO nucleo (grano, river, muni, mozo) VALUES (@ser, @equ, @hab, @serv)"
            Using comm As New MySqlCommand(consult, conn)
                comm.Parameters.AddWithValue("@ser", Funciones.Cifrar(serial))
                comm.Parameters.AddWithValue("@equ", Funciones.Cifrar(equipo))
                comm.Parameters.AddWithValue("@hab", Funciones.Cifrar(CStr(1)))
                comm.Parameters.AddWithValue("@serv", Funciones.Cifrar(CStr(0)))
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                If rowsAffected <> 0 Then
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al Insertar datos de la Terminal: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            Dcon()
        End Try
        Return resp
    End Function

    ''' <summary>
    ''' Same insert as Insertar_cpu_terminal, but the values come from lcpu and Loginp.equipo, and
    ''' mozo is built from "1". Such a row is counted by Cant_serv whenever a terminal with a
    ''' different Cpulogin asks.
    ''' </summary>
    Function Insertar_cpu(ByVal ul As Dlogin) As Boolean
        Dim resp As Boolean = False
        Try
            Conecta(False)
            Dim consult As String = "INSERT INTO nucleo (grano, river, muni, mozo) VALUES (@ser, @equ, @hab, @serv)"
            Using comm As New MySqlCommand(consult, conn)
                comm.Parameters.AddWithValue("@ser", Funciones.Cifrar(lcpu))
                comm.Parameters.AddWithValue("@equ", Funciones.Cifrar(Loginp.equipo))
                comm.Parameters.AddWithValue("@hab", Funciones.Cifrar(CStr(1)))
                comm.Parameters.AddWithValue("@serv", Funciones.Cifrar(CStr(1)))
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                If rowsAffected <> 0 Then
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al Insertar datos del equipo: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            Dcon()
        End Try

        Return resp
    End Function

    ''' <summary>
    ''' Reads clientes.hasta for client idc. It returns 0 when no row exists, when the column is
    ''' NULL, or after a failed query.
    ''' </summary>
    Function saldo_cli(ByVal idc As Object) As Double
        Dim sal As Double = 0
        Conectax(False)
        Try
            Dim consult As String = "SELECT hasta FROM clientes where id=@idc"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@idc", idc)
                Using readerd As MySqlDataReader = comm.ExecuteReader()
                    ' Read is checked first, so a missing client gives 0 instead of an error from
                    ' reading the column.
                    If readerd.Read AndAlso Not IsDBNull(readerd("hasta")) Then
                        sal = Convert.ToDouble(readerd("hasta"))
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener límite: " & ex.Message, MsgBoxStyle.Critical)
            sal = 0.0
        Finally
            Dconx()
        End Try
        Return sal
    End Function

    ''' <summary>
    ''' Sets muni on the nucleo row with this id to Funciones.Cifrar of hab. The success box appears
    ''' only when a row was affected; an unmatched id returns False with no message.
    ''' </summary>
    Public Function habilita(ByVal id As Integer, ByVal hab As Integer) As Boolean
        Dim resp As Boolean = False
        Try
            Conecta(False)
            Dim consult As String = "UPDATE nucleo SET muni=@hab WHERE id=@id"
            Using comm As New MySqlCommand(consult, conn)
                comm.Parameters.AddWithValue("@hab", Funciones.Cifrar(CStr(hab)))
                comm.Parameters.AddWithValue("@id", id)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                If rowsAffected <> 0 Then
                    MsgBox("La Configuración se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al habilitar Equipo: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            Dcon()
        End Try
        Return resp
    End Function

    ''' <summary>
    ''' Counts every nucleo row whose muni, after Funciones.Descifrar, equals "1". Unlike Cant_serv,
    ''' it ignores mozo and does not exclude Cpulogin. Example: muni values "1", "0", "1" give 2.
    ''' </summary>
    Function Cant_cpu(ByVal ul As Dlogin) As Integer
        Dim cant As Integer = 0
        Conecta(False)
        Try
            Dim consult As String = "SELECT muni FROM nucleo"
            Dim comm As New MySqlCommand(consult, conn)
            Using reader As MySqlDataReader = comm.ExecuteReader()
                While reader.Read()
                    If Funciones.Descifrar(reader("muni").ToString()) = "1" Then cant += 1
                End While
            End Using
        Catch ex As Exception
            MsgBox("Error en Cantidad de equipos autorizados: " & ex.Message, MsgBoxStyle.ApplicationModal)
        Finally
            Dcon()
        End Try
        Return cant
    End Function

End Class
