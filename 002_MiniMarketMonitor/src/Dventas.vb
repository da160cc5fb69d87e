Imports MySql.Data.MySqlClient

''' <summary>
''' Represents one sale. Insertar_ven creates a ventas row and returns its new id. Pago_ven and
''' Insertar_cob act on an existing sale through Idventa, and venta_ticket reads a sale back with
''' its payment-form name. All methods use Conectax and connx and close with Dconx.
''' </summary>
Public Class Dventas
    Inherits Conect
    Dim v_id, v_ven, v_cli As Integer
    Dim v_tot As Double
    Dim v_fp As Integer
    Dim v_sql As String

    ''' <summary>
    ''' For a new sale: total, payment form and customer id. The id stays 0 until Insertar_ven
    ''' returns one.
    ''' </summary>
    Sub New(ByVal tot As Double, ByVal fp As Integer, ByVal cli As Integer)
        v_tot = tot
        v_fp = fp
        v_cli = cli
    End Sub
    ''' <summary>
    ''' For an existing sale. The two three-argument overloads differ only in where the Double sits,
    ''' so argument types decide which fields are set.
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal fp As Integer, ByVal tot As Double)
        v_id = id
        v_fp = fp
        v_tot = tot
    End Sub
    Sub New(ByVal id As Integer)
        v_id = id

    End Sub
    ''' <summary>
    ''' Empty shape whose values are set afterwards through the properties.
    ''' </summary>
    Sub New()

    End Sub
    Public Property Idventa() As Integer
        Get
            Return v_id
        End Get
        Set(ByVal value As Integer)
            v_id = value
        End Set
    End Property
    Public Property Idcventa() As Integer
        Get
            Return v_cli
        End Get
        Set(ByVal value As Integer)
            v_cli = value
        End Set
    End Property
    Public Property Venventa() As Integer
        Get
            Return v_ven
        End Get
        Set(ByVal value As Integer)
            v_ven = value
        End Set
    End Property
    Public Property Fpventa() As Integer
        Get
            Return v_fp
        End Get
        Set(ByVal value As Integer)
            v_fp = value
        End Set
    End Property

    Public Property Totventa() As Double
        Get
            Return v_tot
        End Get
        Set(ByVal value As Double)
            v_tot = value
        End Set
    End Property
    Public Property Sqlventa() As String
        Get
            Return v_sql
        End Get
        Set(ByVal value As String)
            v_sql = value
        End Set
    End Property

    Public Function Insertar_ven(ByVal dor As Dventas) As Integer
        Dim fechaActual As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Dim registroNumero As Integer = 0
        Try
            Conectax(False)
            Dim consulta As String = "INSERT INTO ventas (idv, fecha, tot, idfp, idc) " &
                             "VALUES (@ven, @fec, @tot, @idfp, @idc)"
            Using comando As New MySqlCommand(consulta, connx)
                ' The seller column is filled from Loginp.id, not from Venventa.
                comando.Parameters.AddWithValue("@ven", Loginp.id)
                comando.Parameters.AddWithValue("@fec", fechaActual)
                comando.Parameters.AddWithValue("@tot", Totventa)
                comando.Parameters.AddWithValue("@idfp", Fpventa)
                comando.Parameters.AddWithValue("@idc", Idcventa)
                comando.ExecuteNonQuery()
            End Using
            ' LAST_INSERT_ID is tracked per MySQL connection. It must run on connx after the
            ' insert and before Dconx, or it would not return this insert's id.
            Using LastInsertID As New MySqlCommand("SELECT LAST_INSERT_ID()", connx)
                ' The result is the new sale's id; for example, 57 if the row received id 57. It
                ' stays 0 if the insert or this query throws.
                registroNumero = Convert.ToInt32(LastInsertID.ExecuteScalar())
            End Using
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, MsgBoxStyle.ApplicationModal)
        Finally
            Dconx()
        End Try
        Return registroNumero
    End Function
    Public Function Pago_ven(ByVal dor As Dventas) As Boolean
        Dim resultado As Boolean = False
        Try
            Conectax(False)
            ' Overwrites idc, which Insertar_ven filled from Idcventa, with 0 for sale Idventa.
            ' Only Idventa is read from the object.
            Dim consulta As String = "UPDATE ventas SET idc=0 WHERE Id=@id"
            Using cmd As New MySqlCommand(consulta, connx)
                cmd.Parameters.AddWithValue("@id", Idventa)
                Dim registrosAfectados As Integer = cmd.ExecuteNonQuery()
                If registrosAfectados <> 0 Then
                    resultado = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al registrar el Pago : " & ex.Message, MsgBoxStyle.Critical)
            resultado = False
        Finally
            Dconx()
        End Try

        Return resultado
    End Function
    Public Function Insertar_cob(ByVal dor As Dventas) As Boolean
        Dim registroExitoso As Boolean = False
        Dim fechaActual As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Conectax(False)
        Try
            Dim consulta As String = "INSERT INTO cobros (ven, idv, fecha, fp, tot) " &
                             "VALUES (@ven, @idv, @fec, @fp, @tot)"
            Using comando As New MySqlCommand(consulta, connx)
                ' Each cobros row records the seller from Loginp.id, the sale it belongs to
                ' (Idventa), and the form and amount from Fpventa and Totventa.
                comando.Parameters.AddWithValue("@ven", Loginp.id)
                comando.Parameters.AddWithValue("@idv", Idventa)
                comando.Parameters.AddWithValue("@fec", fechaActual)
                comando.Parameters.AddWithValue("@fp", Fpventa)
                comando.Parameters.AddWithValue("@tot", Totventa)
                Dim filasAfectadas As Integer = comando.ExecuteNonQuery()
                If filasAfectadas <> 0 Then
                    registroExitoso = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al registrar el Cobro: " & ex.Message, MsgBoxStyle.Critical)
            registroExitoso = False
        Finally
            Dconx()
        End Try
        Return registroExitoso
    End Function
    Public Function venta_ticket(idv As Integer) As DataTable
        Dim Dt As New DataTable()
        Try
            Conectax(False)
            ' Because of the inner join, a sale whose idfp has no f_pago row returns an empty
            ' table, just as an unknown id does.
            Dim sqlCabeceraVenta As String = "select ventas.*, f_pago.forma from ventas inner join f_pago on ventas.idfp = f_pago.Id where ventas.Id=@ven"
            Using cmd As New MySqlCommand(sqlCabeceraVenta, connx)
                cmd.Parameters.AddWithValue("@ven", idv)
                Using reader As MySqlDataReader = cmd.ExecuteReader()
                    Dt.Load(reader)
                End Using
            End Using
            ' Returning inside Try still runs Finally, so the connection is closed before the
            ' table reaches the caller.
            Return Dt
        Catch ex As Exception
            ' On failure the message is shown and the empty or partly filled table is returned,
            ' never Nothing.
            MsgBox("Error al cargar cabecera de venta: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try
        Return Dt
    End Function
End Class
