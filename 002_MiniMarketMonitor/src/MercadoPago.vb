' Reads and writes the Mercado Pago settings kept in the MySQL tables mp_config, mp_cajas and
' mp_equipos_cajas. An instance only carries values. Each constructor overload fills the fields
' one write needs, and the write methods read them back through the properties as command
' parameters. The three read methods go the other way: they copy the first matching row into
' Loginp members, not into the instance, so callers read the results from Loginp. Each method
' calls Conecta before using Conect.conn and calls Dcon or Dconx on both the success and the error
' path. On any exception it shows a message box and returns False.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient
Public Class MercadoPago
    Inherits Conect
    ''' <summary>
    ''' Credentials from row 1 of mp_config. The four-argument constructor fills them and Update_mp
    ''' writes them back.
    ''' </summary>
    Private mp_token As String
    Private mp_userid As String
    Private mp_clientsecret As String
    ''' <summary>
    ''' Test-mode flag, sent to the database as the ModoTest parameter.
    ''' </summary>
    Private mp_modo As Boolean
    ''' <summary>
    ''' Insert_caja, Update_caja and Elige_caja use this as a register name. Mp_equipo matches it
    ''' against the equipo column, so there it must hold a machine name.
    ''' </summary>
    Private mp_caja As String
    Private mp_storeid As String
    Private mp_externalid As String
    Private mp_posid As String
    ''' <summary>
    ''' Row id in mp_cajas and the key for Mp_cajas and Update_caja. Insert_caja does not send it,
    ''' so the table supplies the new row's id.
    ''' </summary>
    Private mp_idcaja As Integer
    Private mp_qrlink As String

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Sets only the name, which is all Mp_equipo and Elige_caja read.
    ''' </summary>
    Public Sub New(caja As String)
        mp_caja = caja
    End Sub
    ''' <summary>
    ''' Sets only the id, which is all Mp_cajas reads.
    ''' </summary>
    Public Sub New(caja As Integer)
        mp_idcaja = caja
    End Sub

    Public Sub New(token As String, user As String, cli As String, modo As Boolean)
        mp_token = token
        mp_userid = user
        mp_clientsecret = cli
        mp_modo = modo
    End Sub

    ''' <summary>
    ''' Carries every mp_cajas column including the id, as Update_caja needs.
    ''' </summary>
    Public Sub New(id As Integer, caja As String, store As String, ext As String, post As String, qr As String)
        mp_idcaja = id
        mp_caja = caja
        mp_storeid = store
        mp_externalid = ext
        mp_posid = post
        mp_qrlink = qr
    End Sub
    ''' <summary>
    ''' Same as the six-argument overload without the id, for Insert_caja.
    ''' </summary>
    Public Sub New(caja As String, store As String, ext As String, post As String, qr As String)
        mp_caja = caja
        mp_storeid = store
        mp_externalid = ext
        mp_posid = post
        mp_qrlink = qr
    End Sub
    Public Property Token As String
        Get
            Return mp_token
        End Get
        Set(value As String)
            mp_token = value
        End Set
    End Property
    Public Property Userid As String
        Get
            Return mp_userid
        End Get
        Set(value As String)
            mp_userid = value
        End Set
    End Property
    Public Property Clientesec As String
        Get
            Return mp_clientsecret
        End Get
        Set(value As String)
            mp_clientsecret = value
        End Set
    End Property
    Public Property Store As String
        Get
            Return mp_storeid
        End Get
        Set(value As String)
            mp_storeid = value
        End Set
    End Property
    Public Property External As String
        Get
            Return mp_externalid
        End Get
        Set(value As String)
            mp_externalid = value
        End Set
    End Property
    Public Property Post As String
        Get
            Return mp_posid
        End Get
        Set(value As String)
            mp_posid = value
        End Set
    End Property
    Public Property Qr As String
        Get
            Return mp_qrlink
        End Get
        Set(value As String)
            mp_qrlink = value
        End Set
    End Property
    Public Property Modo As Boolean
        Get
            Return mp_modo
        End Get
        Set(value As Boolean)
            mp_modo = value
        End Set
    End Property
    Public Property Cajamp As String
        Get
            Return mp_caja
        End Get
        Set(value As String)
            mp_caja = value
        End Set
    End Property
    Public Property Cajaid As Integer
        Get
            Return mp_idcaja
        End Get
        Set(value As Integer)
            mp_idcaja = value
        End Set
    End Property
    ''' <summary>
    ''' Loads row 1 of mp_config into Loginp's token, user id, client secret and mode. If no row 1
    ''' exists, nothing is assigned and True is still returned, so True only means no exception
    ''' occurred.
    ''' </summary>
    Public Function Mp_conf(dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sql As String = "SELECT * FROM mp_config WHERE id=@id"
            Dim cmd As New MySqlCommand(sql, Global.MiniMarket_Monitor.Conect.conn)
            ' mp_config is used as a single-row table keyed by id 1, and Update_mp writes that
            ' same row.
            cmd.Parameters.AddWithValue("@id", 1)
            Dim rdrx As MySqlDataReader = cmd.ExecuteReader
            If rdrx.Read() Then
                Loginp.token = rdrx("AccessToken").ToString
                Loginp.userid = rdrx("UserID").ToString
                Loginp.clientsecret = rdrx("ClientSecret").ToString
                ' CBool then CInt turns a true ModoTest into -1 and false into 0. The test below
                ' therefore labels -1 as TEST and every other value as PROD.
                Loginp.modo = CInt(CBool(rdrx("ModoTest")))
                If Not IsDBNull(Loginp.modo) AndAlso Loginp.modo = -1 Then
                    Loginp.tmodo = "TEST"
                Else
                    Loginp.tmodo = "PROD"
                End If


            End If
            rdrx.Close()
            Dcon()
            Return True
        Catch ex As Exception
            MsgBox("Error Cargar datos de configuracion de Mercado Pago: " & ex.Message,
        MsgBoxStyle.Critical)
                Dcon()
            Return False
            End Try
    End Function

    ''' <summary>
    ''' Looks up the register whose id equals Cajaid, so Cajaid must be set first, for example
    ''' through New(Integer). A missing row leaves Loginp unchanged and still returns True.
    ''' </summary>
    Public Function Mp_cajas(dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sql As String = "SELECT * FROM mp_cajas WHERE id=@caja"
            Dim cmd As New MySqlCommand(sql, Global.MiniMarket_Monitor.Conect.conn)
            cmd.Parameters.AddWithValue("@caja", Cajaid)
            Dim rdrx As MySqlDataReader = cmd.ExecuteReader
            If rdrx.Read() Then
                Loginp.storeid = rdrx("SucursalID").ToString
                Loginp.externalid = rdrx("ExternalIDCaja").ToString
                Loginp.mpcaja = rdrx("Nombre_Caja").ToString
                Loginp.qrlink = rdrx("QR_Fijo_Link").ToString
                Loginp.postid = rdrx("POS_ID").ToString
                Loginp.idcaja = rdrx("id")
            End If
            rdrx.Close()
            Dcon()
            Return True
        Catch ex As Exception
            MsgBox("Error Cargar datos de la Caja de Mercado Pago: " & ex.Message,
        MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Finds the register bound to a machine by matching Cajamp against mp_equipos_cajas.equipo.
    ''' Loginp.idcaja then receives the id of the mp_equipos_cajas row, not an mp_cajas id.
    ''' </summary>
    Public Function Mp_equipo(dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sql As String = "SELECT * FROM mp_equipos_cajas WHERE equipo=@caja"
            Dim cmd As New MySqlCommand(sql, Global.MiniMarket_Monitor.Conect.conn)
            cmd.Parameters.AddWithValue("@caja", Cajamp)
            Dim rdrx As MySqlDataReader = cmd.ExecuteReader
            If rdrx.Read() Then
                Loginp.mpcaja = rdrx("caja").ToString
                Loginp.idcaja = rdrx("id")
            End If
            rdrx.Close()
            Dcon()
            Return True
        Catch ex As Exception
            MsgBox("Error Cargar la Caja de Mercado Pago: " & ex.Message,
        MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes Token, Userid, Clientesec and Modo over row 1 of mp_config. The affected-row count
    ''' from ExecuteNonQuery is used as a Boolean, so only a nonzero count shows the success
    ''' message. True is returned either way, and Finally calls Dconx rather than Dcon.
    ''' </summary>
    Public Function Update_mp(ByVal dor As MercadoPago) As Boolean
        Try
            Conecta()

            Dim sql As String = "UPDATE mp_config SET AccessToken=@tok, UserID=@use, ClientSecret=@sec,  ModoTest=@tes WHERE id=@id"
            Using cmd As New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@tok", Token)
                cmd.Parameters.AddWithValue("@use", Userid)
                cmd.Parameters.AddWithValue("@sec", Clientesec)
                cmd.Parameters.AddWithValue("@tes", Modo)
                cmd.Parameters.AddWithValue("@id", 1)

                If cmd.ExecuteNonQuery() Then
                    MsgBox("La Configuración se ha Modificado con EXITO",
                MsgBoxStyle.ApplicationModal)
                    Return True
                End If
            End Using
            Return True

        Catch ex As Exception
            MessageBox.Show("Error Cargar la Configuración de Mercado Pago: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            Dconx()
        End Try
    End Function
    ''' <summary>
    ''' Inserts a new mp_cajas row from Cajamp, Post, Store, External and Qr. True is returned
    ''' whether or not a row is reported added; only an exception gives False. Dcon runs inside the
    ''' Using block, before the command is disposed.
    ''' </summary>
    Public Function Insert_caja(dor As MercadoPago) As Boolean
        Try
            Conecta()

            Dim sql As String = "INSERT INTO mp_cajas (Nombre_Caja, POS_ID, SucursalID, ExternalIDCaja, QR_Fijo_Link) VALUES (@nc, @pos, @suc, @ext, @qr)"
            Using cmd As New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@nc", Cajamp)
                cmd.Parameters.AddWithValue("@pos", Post)
                cmd.Parameters.AddWithValue("@suc", Store)
                cmd.Parameters.AddWithValue("@ext", External)
                cmd.Parameters.AddWithValue("@qr", Qr)

                If cmd.ExecuteNonQuery() Then
                    MsgBox("La caja se ha Guardado con EXITO",
                    MsgBoxStyle.ApplicationModal)
                    Dcon()
                    Return True
                End If
                Dcon()
                Return True
            End Using


        Catch ex As Exception
            MsgBox("Error Cargar la Caja de Mercado Pago: " & ex.Message,
        MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Overwrites the mp_cajas row whose id is Cajaid with the five current values. An id that
    ''' matches nothing changes no row, shows no message and still returns True.
    ''' </summary>
    Public Function Update_caja(dor As MercadoPago) As Boolean
        Try
            Conecta()

            Dim sql As String = "UPDATE mp_cajas SET Nombre_Caja=@nc, POS_ID=@pos, SucursalID=@suc, ExternalIDCaja=@ext, QR_Fijo_Link=@qr WHERE id=@id"
            Using cmd As New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@nc", Cajamp)
                cmd.Parameters.AddWithValue("@pos", Post)
                cmd.Parameters.AddWithValue("@suc", Store)
                cmd.Parameters.AddWithValue("@ext", External)
                cmd.Parameters.AddWithValue("@qr", Qr)
                cmd.Parameters.AddWithValue("@id", Cajaid)

                If cmd.ExecuteNonQuery() Then
                    MsgBox("La Configuración se ha Modificado con EXITO",
                    MsgBoxStyle.ApplicationModal)
                    Dcon()
                    Return True
                End If
                Dcon()
                Return True
            End Using


        Catch ex As Exception
            MsgBox("Error Cargar la Caja de Mercado Pago: " & ex.Message,
        MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets caja to Cajamp on the mp_equipos_cajas row whose equipo equals Loginp.equipo.
    ''' startc.Licencia fills Loginp.equipo with the computer name, so Licencia must run first. A
    ''' machine without a row there is not added: the update touches nothing and True is still
    ''' returned.
    ''' </summary>
    Public Function Elige_caja(dor As MercadoPago) As Boolean
        Try
            Conecta()

            Dim sql As String = "UPDATE mp_equipos_cajas SET caja=@caj WHERE equipo=@eq"
            Using cmd As New MySqlCommand(sql, Conect.conn)
                cmd.Parameters.AddWithValue("@caj", Cajamp)
                cmd.Parameters.AddWithValue("@eq", Loginp.equipo)

                If cmd.ExecuteNonQuery() Then
                    MsgBox("La Caja se asigno con EXITO",
                    MsgBoxStyle.ApplicationModal)
                    Dcon()
                    Return True
                End If
                Dcon()
                Return True
            End Using


        Catch ex As Exception
            MsgBox("Error Guardar la asignación de Caja: " & ex.Message,
        MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function
End Class
