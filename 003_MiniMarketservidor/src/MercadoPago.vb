' Stores and reads Mercado Pago settings in MySQL through the connection inherited from Conect:
' one configuration row with id 1 in mp_config, the POS cash registers in mp_cajas, and the
' register assigned to each machine in mp_equipos_cajas. Callers fill the fields through a
' constructor or the properties and then call a method. The write methods send those fields as
' parameters, while the read methods copy results into shared fields on Loginp rather than into
' this object. Each method opens with Conecta, shows errors in a message box and returns False,
' and reads Me rather than its dor argument.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports MySql.Data.MySqlClient

Public Class MercadoPago
    Inherits Conect

    ''' <summary>
    ''' Token, user id, secret and test flag mirror mp_config columns, while store, external id, POS
    ''' id, QR link and id mirror mp_cajas columns; mp_caja holds a register name, or a machine name
    ''' when Mp_equipo searches by it.
    ''' </summary>
    Private mp_token As String
    Private mp_userid As String
    Private mp_clientsecret As String
    Private mp_modo As Boolean
    Private mp_caja As String
    Private mp_storeid As String
    Private mp_externalid As String
    Private mp_posid As String
    Private mp_idcaja As Integer
    Private mp_qrlink As String
    Public Sub New()
        ' Constructor sin parámetros (necesario para inicialización predeterminada)
    End Sub
    ''' <summary>
    ''' Pairs with Mp_equipo, which matches mp_equipos_cajas.equipo against Cajamp, or with
    ''' Elige_caja, which writes Cajamp as the assigned register.
    ''' </summary>
    Public Sub New(caja As String)
        Me.mp_caja = caja
    End Sub
    ''' <summary>
    ''' Pairs with Mp_cajas, which looks up mp_cajas by Cajaid.
    ''' </summary>
    Public Sub New(caja As Integer)
        Me.mp_idcaja = caja
    End Sub
    ''' <summary>
    ''' Supplies the four values that Update_mp writes to configuration row 1.
    ''' </summary>
    Public Sub New(token As String, user As String, cli As String, modo As Boolean)
        Me.mp_token = token
        Me.mp_userid = user
        Me.mp_clientsecret = cli
        Me.mp_modo = modo
    End Sub
    ''' <summary>
    ''' A complete register including its id, as Update_caja needs for its WHERE clause.
    ''' </summary>
    Public Sub New(id As Integer, caja As String, store As String, ext As String, post As String, qr As String)
        Me.mp_idcaja = id
        Me.mp_caja = caja
        Me.mp_storeid = store
        Me.mp_externalid = ext
        Me.mp_posid = post
        Me.mp_qrlink = qr
    End Sub
    ''' <summary>
    ''' A register without an id, as used by Insert_caja, which never writes the id column.
    ''' </summary>
    Public Sub New(caja As String, store As String, ext As String, post As String, qr As String)
        Me.mp_caja = caja
        Me.mp_storeid = store
        Me.mp_externalid = ext
        Me.mp_posid = post
        Me.mp_qrlink = qr
    End Sub
    Public Property Token() As String
        Get
            Return mp_token
        End Get
        Set(value As String)
            mp_token = value
        End Set
    End Property
    Public Property Userid() As String
        Get
            Return mp_userid
        End Get
        Set(value As String)
            mp_userid = value
        End Set
    End Property
    Public Property Clientesec() As String
        Get
            Return mp_clientsecret
        End Get
        Set(value As String)
            mp_clientsecret = value
        End Set
    End Property
    Public Property Store() As String
        Get
            Return mp_storeid
        End Get
        Set(value As String)
            mp_storeid = value
        End Set
    End Property
    Public Property External() As String
        Get
            Return mp_externalid
        End Get
        Set(value As String)
            mp_externalid = value
        End Set
    End Property
    Public Property Post() As String
        Get
            Return mp_posid
        End Get
        Set(value As String)
            mp_posid = value
        End Set
    End Property
    Public Property Qr() As String
        Get
            Return mp_qrlink
        End Get
        Set(value As String)
            mp_qrlink = value
        End Set
    End Property
    ''' <summary>
    ''' Sent as the ModoTest column by Update_mp; Mp_conf turns the stored flag into the TEST or
    ''' PROD label.
    ''' </summary>
    Public Property Modo() As Boolean
        Get
            Return mp_modo
        End Get
        Set(value As Boolean)
            mp_modo = value
        End Set
    End Property
    Public Property Cajamp() As String
        Get
            Return mp_caja
        End Get
        Set(value As String)
            mp_caja = value
        End Set
    End Property
    Public Property Cajaid() As Integer
        Get
            Return mp_idcaja
        End Get
        Set(value As Integer)
            mp_idcaja = value
        End Set
    End Property
    ''' <summary>
    ''' Reads configuration row 1 into Loginp. A missing row leaves Loginp unchanged and still
    ''' returns True, so only an exception gives False.
    ''' </summary>
    Public Function Mp_conf(dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sq As String = "SELECT * FROM mp_config WHERE id=@id"
            Dim cm As New MySqlCommand(sq, conn)
            cm.Parameters.AddWithValue("@id", 1)

            ' Ejecutar la consulta y obtener los datos
            Dim dr As MySqlDataReader = cm.ExecuteReader()

            ' Verificar si hay resultados
            If dr.Read Then
                Loginp.token = dr("AccessToken").ToString()
                Loginp.userid = dr("UserID").ToString()
                Loginp.clientsecret = dr("ClientSecret").ToString()
                ' CBool on a NULL ModoTest throws, which lands in the Catch and returns False.
                Loginp.modo = CBool(dr("ModoTest"))
                ' The label follows the flag: True gives TEST and False gives PROD.
                If Not IsDBNull(Loginp.modo) AndAlso Loginp.modo = True Then
                    Loginp.tmodo = "TEST"
                Else
                    Loginp.tmodo = "PROD"
                End If
            End If
            dr.Close() ' Cerrar el DataReader
            Dcon() ' Asegurarse de cerrar la conexión
            Return True
        Catch ex As Exception
            MsgBox("Error Cargar datos de configuracion de Mercado Pago: " & ex.Message, MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Loads the register whose id equals Cajaid into Loginp; an unknown id leaves Loginp as it was
    ''' and still returns True.
    ''' </summary>
    Public Function Mp_cajas(dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sq As String = "SELECT * FROM mp_cajas WHERE id=@caja"
            Dim cm As New MySqlCommand(sq, conn)
            cm.Parameters.AddWithValue("@caja", Cajaid)

            ' Ejecutar la consulta y obtener los datos
            Dim dr As MySqlDataReader = cm.ExecuteReader()

            ' Verificar si hay resultados
            If dr.Read Then
                Loginp.storeid = dr("SucursalID").ToString()
                Loginp.externalid = dr("ExternalIDCaja").ToString()
                Loginp.mpcaja = dr("Nombre_Caja").ToString()
                Loginp.qrlink = dr("QR_Fijo_Link").ToString()
                Loginp.postid = dr("POS_ID").ToString()
                ' The value is assigned without conversion, so Loginp.idcaja takes the column
                ' value of the row just read.
                Loginp.idcaja = dr("id")
            End If
            dr.Close() ' Cerrar el DataReader
            Dcon() ' Asegurarse de cerrar la conexión
            Return True
        Catch ex As Exception
            MsgBox("Error Cargar datos de la Caja de Mercado Pago: " & ex.Message, MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Finds the register assigned to the machine named in Cajamp. Loginp.idcaja here receives the
    ''' mp_equipos_cajas row id, not an mp_cajas id.
    ''' </summary>
    Public Function Mp_equipo(dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sq As String = "SELECT * FROM mp_equipos_cajas WHERE equipo=@caja"
            Dim cm As New MySqlCommand(sq, conn)
            cm.Parameters.AddWithValue("@caja", Cajamp)

            ' Ejecutar la consulta y obtener los datos
            Dim dr As MySqlDataReader = cm.ExecuteReader()

            ' Verificar si hay resultados
            If dr.Read Then
                ' Mp_cajas also sets Loginp.mpcaja, so whichever of the two runs last decides the
                ' value.
                Loginp.mpcaja = dr("caja").ToString()
                Loginp.idcaja = dr("id")
            End If
            dr.Close() ' Cerrar el DataReader
            Dcon() ' Asegurarse de cerrar la conexión
            Return True
        Catch ex As Exception
            MsgBox("Error Cargar la Caja de Mercado Pago: " & ex.Message, MsgBoxStyle.Critical)
            Dcon()
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Writes Token, Userid, Clientesec and Modo onto configuration row 1.
    ''' </summary>
    Public Function Update_mp(ByVal dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sq As String = "UPDATE mp_config SET AccessToken=@tok, UserID=@use, ClientSecret=@sec,  ModoTest=@tes WHERE id=@id"
            Using cmd As New MySqlCommand(sq, conn)
                cmd.Parameters.AddWithValue("@tok", Token)
                cmd.Parameters.AddWithValue("@use", Userid)
                cmd.Parameters.AddWithValue("@sec", Clientesec)
                cmd.Parameters.AddWithValue("@tes", Modo)
                cmd.Parameters.AddWithValue("@id", 1)

                ' The affected-row count is converted to Boolean: a count of 1 shows the success
                ' message, while 0 skips it, and both paths return True.
                If cmd.ExecuteNonQuery Then
                    MsgBox("La Configuración se ha Modificado con EXITO", MsgBoxStyle.ApplicationModal)
                    Return True
                End If
            End Using
            Return True
        Catch ex As Exception
            MessageBox.Show("Error Cargar la Configuración de Mercado Pago: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            ' Finally runs on every path, including the early Return inside the Using, so the
            ' connection is closed with Dconx after success or failure.
            Dconx()
        End Try
    End Function
    ''' <summary>
    ''' Adds a register from Cajamp, Post, Store, External and Qr, using the same return pattern as
    ''' Update_mp, with Dcon in Finally.
    ''' </summary>
    Public Function Insert_caja(ByVal dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sq As String = "INSERT INTO mp_cajas (Nombre_Caja, POS_ID, SucursalID, ExternalIDCaja, QR_Fijo_Link) VALUES (@nc, @pos, @suc, @ext, @qr)"
            Using cmd As New MySqlCommand(sq, conn)
                cmd.Parameters.AddWithValue("@nc", Cajamp)
                cmd.Parameters.AddWithValue("@pos", Post)
                cmd.Parameters.AddWithValue("@suc", Store)
                cmd.Parameters.AddWithValue("@ext", External)
                cmd.Parameters.AddWithValue("@qr", Qr)

                If cmd.ExecuteNonQuery Then
                    MsgBox("La caja se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    Return True
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox("Error Cargar la Caja de Mercado Pago: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Dcon()
        End Try
    End Function
    ''' <summary>
    ''' Rewrites every column of the mp_cajas row whose id is Cajaid; an id that matches no row
    ''' changes nothing, shows no message and still returns True.
    ''' </summary>
    Public Function Update_caja(ByVal dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sq As String = "UPDATE mp_cajas SET Nombre_Caja=@nc, POS_ID=@pos, SucursalID=@suc, ExternalIDCaja=@ext, QR_Fijo_Link=@qr WHERE id=@id"
            Using cmd As New MySqlCommand(sq, conn)
                cmd.Parameters.AddWithValue("@nc", Cajamp)
                cmd.Parameters.AddWithValue("@pos", Post)
                cmd.Parameters.AddWithValue("@suc", Store)
                cmd.Parameters.AddWithValue("@ext", External)
                cmd.Parameters.AddWithValue("@qr", Qr)
                cmd.Parameters.AddWithValue("@id", Cajaid)
                If cmd.ExecuteNonQuery Then
                    MsgBox("La Configuración se ha Modificado con EXITO", MsgBoxStyle.ApplicationModal)
                    Return True
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox("Error Cargar la Caja de Mercado Pago: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Dcon()
        End Try
    End Function
    ''' <summary>
    ''' Assigns register Cajamp to this machine by updating its mp_equipos_cajas row, matched on
    ''' Loginp.equipo, which startc.Licencia fills with the computer name. Nothing is inserted, so a
    ''' machine without an existing row stays unassigned while the method returns True.
    ''' </summary>
    Public Function Elige_caja(ByVal dor As MercadoPago) As Boolean
        Try
            Conecta()
            Dim sq As String = "UPDATE mp_equipos_cajas SET caja=@caj WHERE equipo=@eq"
            Using cmd As New MySqlCommand(sq, conn)
                cmd.Parameters.AddWithValue("@caj", Cajamp)
                cmd.Parameters.AddWithValue("@eq", Loginp.equipo)
                If cmd.ExecuteNonQuery Then
                    MsgBox("La Caja se asigno con EXITO", MsgBoxStyle.ApplicationModal)
                    Return True
                End If
                Return True
            End Using
        Catch ex As Exception
            MsgBox("Error Guardar la asignación de Caja: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Dcon()
        End Try
    End Function
End Class
