Imports System.Data.DataTableExtensions
Imports MySql
Imports MySql.Data.MySqlClient

Public Class Dlogin
    Inherits Conect

    Private luser As String
    Private lpass As String
    ''' <summary>
    ''' Machine identifier: Insertar_cpu stores it in nucleo.grano through Cifrar, and Cant_serv
    ''' leaves out the row whose decoded grano equals it.
    ''' </summary>
    Private Lcpu As String
    Private lEqu As String
    Private cpu As String
    Private lser As Integer
    Public Property Userlogin() As String
        Get
            Return luser
        End Get
        Set(ByVal Value As String)
            luser = Value
        End Set
    End Property
    Public Property Cpulogin() As String
        Get
            Return Lcpu
        End Get
        Set(ByVal Value As String)
            Lcpu = Value
        End Set
    End Property

    Public Property Passlogin() As String
        Get
            Return lpass
        End Get
        Set(ByVal Value As String)
            lpass = Value
        End Set
    End Property


    Public Property Serlogin() As Integer
        Get
            Return lser
        End Get
        Set(ByVal Value As Integer)
            lser = Value
        End Set
    End Property

    ''' <summary>
    ''' Fills only luser and lpass, the two values User_log binds.
    ''' </summary>
    Sub New(ByVal user As String, ByVal pass As String)
        luser = user
        lpass = pass
    End Sub
    Sub New(ByVal cpu As String, ByVal equ As String, ByVal ser As Integer)
        Lcpu = cpu
        ' VB names are case-insensitive, so Lequ here is the lEqu field declared above.
        Lequ = equ
        lser = ser
    End Sub
    ''' <summary>
    ''' Sets only Lcpu, the one field Cant_serv reads; Insertar_cpu takes its equipo value from
    ''' Loginp rather than from this object.
    ''' </summary>
    Sub New(ByVal cpu As String)
        Lcpu = cpu
    End Sub
    Sub New()
    End Sub
    Function User_log(ByVal ul As Dlogin) As MySqlDataReader
        ' Looks up vendedores with this instance's Userlogin and Passlogin as parameters. On
        ' success the reader is returned while conn stays open, so closing the reader and the
        ' connection is left to the caller. Only the error path calls Dcon, and it returns
        ' Nothing, so callers must test for Nothing before reading.
        Conecta()
        Try
            Dim consul As String = "SELECT * FROM vendedores WHERE usua=@user AND passw=@pass"
            Dim micomando As New MySqlCommand(consul, conn)
            micomando.Parameters.AddWithValue("@user", Userlogin)
            micomando.Parameters.AddWithValue("@pass", Passlogin)
            Return micomando.ExecuteReader
        Catch ex As Exception
            MsgBox("Error al obtener Datos de login: " & ex.Message, MsgBoxStyle.Critical)
            Dcon()
            Return Nothing
        End Try
    End Function
    Function Cant_serv(ByVal ul As Dlogin) As Integer
        Dim cantPos As Integer = 0
        Conecta()

        Try
            ' Every nucleo row is copied into this table after each column goes through Descifrar.
            ' The count is then taken from the decoded values with a DataTable filter instead of a
            ' SQL WHERE.
            Dim data As New DataTable
            data.Columns.Add("grano", GetType(String))
            data.Columns.Add("river", GetType(String))
            data.Columns.Add("muni", GetType(String))
            data.Columns.Add("mozo", GetType(String))

            Dim consul As String = "SELECT grano, river, muni, mozo FROM nucleo"
            Dim micomando As New MySqlCommand(consul, conn)
            Dim reader As MySqlDataReader = micomando.ExecuteReader()

            While (reader.Read())
                Dim row As DataRow = data.NewRow()
                row("grano") = Descifrar(reader("grano").ToString())
                row("river") = Descifrar(reader("river").ToString())
                row("muni") = Descifrar(reader("muni").ToString())
                row("mozo") = Descifrar(reader("mozo").ToString())
                data.Rows.Add(row)
            End While
            reader.Close()
            ' Filter strings are quoted with single quotes, so any quote in Cpulogin is doubled
            ' first: ab'c becomes 'ab''c'. A row counts when grano differs from this machine and
            ' both muni and mozo decode to the string 1. For example, three rows flagged 1/1, one
            ' of them this machine, give 2.
            cantPos = data.Select("grano<>'" & Replace(Cpulogin, "'", "''") & "' AND muni='1' AND mozo='1'").Length
            data.Dispose()
            data = Nothing
            Return cantPos

        Catch ex As Exception
            MsgBox("Error en cantidad de Servidores  " & ex.Message, MsgBoxStyle.ApplicationModal)
        Finally
            Dcon()
        End Try
        ' Reached after a caught exception; cantPos is still 0 unless the failure came after the
        ' filter ran.
        Return cantPos
    End Function

    Function Select_log(ByVal ul As Dlogin) As MySqlDataReader
        Conectax()
        Try
            Dim consul As String = "SELECT * FROM logueos WHERE idv=@ven AND cerrado=@cerrado"
            Dim micomando As New MySqlCommand(consul, connx)
            ' The seller comes from Loginp.id, not from this object, and 0 is the cerrado value
            ' insert_log writes for new rows. As in User_log, the reader is returned over an open
            ' connx and only errors call Dconx.
            micomando.Parameters.AddWithValue("@ven", Loginp.id)
            micomando.Parameters.AddWithValue("@cerrado", 0)
            Return micomando.ExecuteReader
        Catch ex As Exception
            MsgBox("Error al obtener Logueos: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing
        End Try
    End Function

    Function Select_logter(ByVal ul As Dlogin) As MySqlDataReader
        Conectax()
        Try
            ' Same query without the seller filter: every logueos row with cerrado=0, whichever
            ' seller it belongs to.
            Dim consul As String = "SELECT * FROM logueos WHERE cerrado=@cerrado"
            Dim micomando As New MySqlCommand(consul, connx)
            micomando.Parameters.AddWithValue("@cerrado", 0)
            Return micomando.ExecuteReader
        Catch ex As Exception
            MsgBox("Error al obtener Logueos del Servidor: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing
        End Try
    End Function

    Function insert_log(ByVal ul As Dlogin) As Boolean
        Dim ok As Boolean = False
        Dim diaH As String = System.DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        ' The timestamp is taken once, so Loginp.fechalog and the inserted dia hold the same
        ' string. It is assigned before the connection is tried, so it changes even when the
        ' insert fails.
        Loginp.fechalog = diaH

        Try
            Conectax()
            Dim consu As String = "INSERT INTO logueos (idv, dia, cerrado) VALUES (@ven, @dia, @cerrado)"
            Using micon As MySqlCommand = New MySqlCommand(consu, connx)
                micon.Parameters.AddWithValue("@ven", Loginp.id)
                micon.Parameters.AddWithValue("@dia", diaH)
                micon.Parameters.AddWithValue("@cerrado", 0)

                ' ExecuteNonQuery returns the affected-row count and VB converts it to Boolean: 1
                ' row gives True, 0 leaves ok False.
                If (micon.ExecuteNonQuery()) Then ok = True
            End Using

        Catch ex As Exception

            MsgBox("Error al Insertar Logueo: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dconx()
        End Try
        Return ok
    End Function

    Function Insertar_cpu(ByVal ul As Dlogin) As Boolean
        Dim ok As Boolean = False

        Try
            Conecta()
            Dim consu As String = "INSERT INTO nucleo (grano, river, muni, mozo) VALUES (@ser, @equ, @hab, @serv)"
            Using micon As MySqlCommand = New MySqlCommand(consu, conn)
                ' All four columns go through Cifrar. muni and mozo start at 1, the value
                ' Cant_serv and Cant_cpu test for after Descifrar.
                micon.Parameters.AddWithValue("@ser", (Cifrar(Lcpu)))
                micon.Parameters.AddWithValue("@equ", (Cifrar(Loginp.equipo)))
                micon.Parameters.AddWithValue("@hab", (Cifrar(1)))
                micon.Parameters.AddWithValue("@serv", (Cifrar(1)))
                If (micon.ExecuteNonQuery()) Then ok = True

            End Using
        Catch ex As Exception
            MsgBox("Error al Insertar datos del equipo: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dcon()
        End Try
        Return ok
    End Function

    Public Function saldo_cli(ByVal idc) As Double
        Dim saldo As Double = 0.0
        ' Returns clientes.hasta for id idc, or 0 when no row matches, the column is NULL, or the
        ' query fails. Conectax runs outside the Try, so a failure there reaches the caller
        ' instead of the message box.
        Conectax()
        Try
            Dim consulta As String = "SELECT hasta FROM clientes where id=@idc"
            Using micomando As MySqlCommand = New MySqlCommand(consulta, connx)
                micomando.Parameters.AddWithValue("@idc", idc)
                Using minireader As MySqlDataReader = micomando.ExecuteReader()
                    If minireader.Read AndAlso Not IsDBNull(minireader("hasta")) Then
                        saldo = Convert.ToDouble(minireader("hasta"))
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener límite: " & ex.Message, MsgBoxStyle.Critical)
            saldo = 0
        Finally
            Dconx()
        End Try
        Return saldo
    End Function

    Function habilita(ByVal id As Integer, ByVal hab As Integer) As Boolean
        Dim ok As Boolean = False
        Try
            Conecta()
            Dim consul As String = "UPDATE nucleo SET muni=@hab WHERE id=@id"
            Using micomando As New MySqlCommand(consul, conn)
                ' Only muni changes, and it goes through Cifrar like the insert; the id is matched
                ' as a plain integer.
                micomando.Parameters.AddWithValue("@hab", Cifrar(hab))
                micomando.Parameters.AddWithValue("@id", id)
                ' The success message shows only when a row was updated; an unknown id returns
                ' False with no message.
                If (micomando.ExecuteNonQuery) Then
                    MsgBox("La Configuración se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    ok = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al habilitar Equipo: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dcon()
        End Try
        Return ok
    End Function

    Function Cant_cpu(ByVal ul As Dlogin) As Integer
        Dim cantPos As Integer = 0
        Conecta()
        Try
            Dim consul As String = "SELECT muni FROM nucleo"
            Dim micomando As New MySqlCommand(consul, conn)
            Using dr As MySqlDataReader = micomando.ExecuteReader()
                While dr.Read()
                    ' Unlike Cant_serv, this counts every row whose muni decodes to 1, including
                    ' this machine's, and ignores mozo.
                    If Descifrar(dr("muni").ToString) = "1" Then cantPos += 1
                End While
            End Using
        Catch ex As Exception
            MsgBox("Error en Cantidad de equipos autorizados: " & ex.Message, MsgBoxStyle.ApplicationModal)
        Finally
            Dcon()
        End Try
        Return cantPos
    End Function


End Class
