''' <summary>
''' Records sales, settles a sale's client link, records collections and reads a sale header, all
''' against MySQL through the inherited connx connection. Insertar_ven inserts the sale and returns
''' its new id, and Insertar_cob records a collection against a sale id. Pago_ven sets the sale's
''' client to 0, and venta_ticket loads the sale joined to its payment form into a DataTable. Each
''' method opens with Conectax and closes with Dconx in Finally, and the seller id for inserts comes
''' from Loginp.id rather than Venventa.
''' </summary>
Public Class Dventas : Inherits Conect
    Private v_id As Integer
    Private v_ven As Integer
    Private v_cli As Integer
    Private v_tot As Double
    Private v_fp As Integer
    Private v_sql As String

    ''' <summary>
    ''' Holds what Insertar_ven binds besides the seller: total, payment form and client id.
    ''' </summary>
    Public Sub New(tot As Double, fp As Integer, cli As Integer)
        v_tot = tot
        v_fp = fp
        v_cli = cli
    End Sub

    ''' <summary>
    ''' Holds the sale id, payment form and total that Insertar_cob writes to cobros.
    ''' </summary>
    Public Sub New(id As Integer, fp As Integer, tot As Double)
        v_id = id
        v_fp = fp
        v_tot = tot
    End Sub

    Public Sub New(id As Integer)
        v_id = id
    End Sub

    Public Sub New()

    End Sub

    Public Property Idventa As Integer
        Get
            Return v_id
        End Get
        Set(value As Integer)
            v_id = value
        End Set
    End Property

    Public Property Idcventa As Integer
        Get
            Return v_cli
        End Get
        Set(value As Integer)
            v_cli = value
        End Set
    End Property

    Public Property Venventa As Integer
        Get
            Return v_ven
        End Get
        Set(value As Integer)
            v_ven = value
        End Set
    End Property

    Public Property Fpventa As Integer
        Get
            Return v_fp
        End Get
        Set(value As Integer)
            v_fp = value
        End Set
    End Property

    Public Property Totventa As Double
        Get
            Return v_tot
        End Get
        Set(value As Double)
            v_tot = value
        End Set
    End Property

    Public Property Sqlventa As String
        Get
            Return v_sql
        End Get
        Set(value As String)
            v_sql = value
        End Set
    End Property

    Public Function Insertar_ven(ByVal dor As Dventas) As Integer
        ' The timestamp comes from the local clock as 24-hour text in yyyy-MM-dd HH:mm:ss form.
        Dim Fechareg As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        ' Stays 0 if the insert or the id query fails, so a return of 0 means no id was obtained.
        Dim idGenerado As Integer = 0

        Try
            Conectax()

            Dim sqlp As String = "INSERT INTO ventas (idv, fecha, tot, idfp, idc) VALUES (@ven, @fec, @tot, @idfp, @idc)"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sqlp, connx)
                cmdp.Parameters.AddWithValue("@ven", Loginp.id)
                cmdp.Parameters.AddWithValue("@fec", Fechareg)
                cmdp.Parameters.AddWithValue("@tot", Totventa)
                cmdp.Parameters.AddWithValue("@idfp", Fpventa)
                cmdp.Parameters.AddWithValue("@idc", Idcventa)

                ' The affected-row count is not checked, so a failure is only detected through an
                ' exception.
                cmdp.ExecuteNonQuery()
            End Using

            ' Segunda consulta para recuperar el ID generado
            Using cmdId As New MySql.Data.MySqlClient.MySqlCommand("SELECT LAST_INSERT_ID()", connx)
                ' LAST_INSERT_ID is tracked per connection, so this must run on the same connx
                ' before Dconx; if the insert created row 57, this returns 57 even while other
                ' clients insert.
                idGenerado = Convert.ToInt32(cmdId.ExecuteScalar())
            End Using

        Catch ex As Exception

            MsgBox("Error: " & ex.Message, MsgBoxStyle.ApplicationModal)
        Finally
            Dconx()
        End Try

        Return idGenerado
    End Function

    Public Function Pago_ven(ByVal dor As Dventas) As Boolean
        Dim exito As Boolean = False
        Try
            Conectax()
            ' Actualizar cliente a 0 en la venta principal
            Dim sqlUpdateVenta As String = "UPDATE ventas SET idc=0 WHERE Id=@id"

            ' Returns True when a sale with Id equal to Idventa was affected; an unknown id
            ' returns False with no message.
            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sqlUpdateVenta, connx)
                cmdp.Parameters.AddWithValue("@id", Idventa)
                '-------------------------------------------------------------------
                Dim filas As Integer = cmdp.ExecuteNonQuery()
                If filas <> 0 Then
                    exito = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al registrar el Pago : " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try
        Return exito
    End Function

    Public Function Insertar_cob(ByVal dor As Dventas) As Boolean
        Dim exito As Boolean = False
        Dim Fechareg As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")

        ' Conectax sits outside the Try, so a failure while connecting reaches the caller instead
        ' of the message box, and Dconx is not run for it.
        Conectax()
        Try
            Dim sqlp As String = "INSERT INTO cobros (ven, idv, fecha, fp, tot) VALUES (@ven, @idv, @fec, @fp, @tot)"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sqlp, connx)
                ' The seller comes from Loginp.id, and Idventa fills the idv column, which here
                ' holds the sale id.
                cmdp.Parameters.AddWithValue("@ven", Loginp.id)
                cmdp.Parameters.AddWithValue("@idv", Idventa)
                cmdp.Parameters.AddWithValue("@fec", Fechareg)
                cmdp.Parameters.AddWithValue("@fp", Fpventa)
                cmdp.Parameters.AddWithValue("@tot", Totventa)

                Dim filas As Integer = cmdp.ExecuteNonQuery()

                If filas <> 0 Then
                    exito = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al registrar el Cobro: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try
        Return exito
    End Function

    Public Function venta_ticket(idv As Integer) As DataTable
        Dim dt As New DataTable()

        Try
            Conectax()

            ' Consulta para cargar la cabecera de la venta
            Dim sqlCabecera As String = "select ventas.*, f_pago.forma from ventas inner join f_pago on ventas.idfp = f_pago.Id where ventas.Id=@ven"

            ' The inner join drops a sale whose idfp has no f_pago row, so such a sale yields an
            ' empty table.
            Using cmdCabecera As New MySql.Data.MySqlClient.MySqlCommand(sqlCabecera, connx)
                cmdCabecera.Parameters.AddWithValue("@ven", idv)

                Using dr As MySql.Data.MySqlClient.MySqlDataReader = cmdCabecera.ExecuteReader()
                    dt.Load(dr)

                End Using
            End Using

            ' Returning inside the Try still runs Finally, so the connection is closed before the
            ' caller gets the table.
            Return dt

        Catch ex As Exception
            MsgBox("Error al cargar cabecera de venta: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try

        ' Reached only after an exception, returning the table as far as Load filled it, which is
        ' empty if the error came before loading.
        Return dt
    End Function


End Class
