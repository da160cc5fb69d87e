' Records a cash-register close in the cajas table and marks open sessions in logueos as closed,
' both through the inherited connx connection. Insertar_caja takes the total and message from this
' instance and the seller id and session start from Loginp, while the end time comes from the
' clock at the moment of the call. Update_log uses no instance data.
Imports MySql.Data.MySqlClient

Public Class Dcierre
    Inherits Conect
    Private cc_id, cc_ven As Integer
    Private cc_des, cc_has As Date
    Private cc_tot As Double
    Private cc_msg As String
    ''' <summary>
    ''' Sets the only two values Insertar_caja binds from the instance.
    ''' </summary>
    Public Sub New(tot As Double, msg As String)
        Me.cc_tot = tot
        Me.cc_msg = msg
    End Sub
    Public Sub New(id As Integer)
        Me.cc_id = id
    End Sub
    Public Sub New() 'constructor por defecto
    End Sub
    Public Property Idcaja() As Integer
        Get
            Return Me.cc_id
        End Get
        Set(ByVal value As Integer)
            Me.cc_id = value
        End Set
    End Property
    Public Property Vencaja() As Integer
        Get
            Return Me.cc_ven
        End Get
        Set(ByVal value As Integer)
            Me.cc_ven = value
        End Set
    End Property
    Public Property Descaja() As Date
        Get
            Return Me.cc_des
        End Get
        Set(ByVal value As Date)
            Me.cc_des = value
        End Set
    End Property
    Public Property Hascaja() As Date
        Get
            Return Me.cc_has
        End Get
        Set(ByVal value As Date)
            Me.cc_has = value
        End Set
    End Property
    Public Property Totcaja() As Double
        Get
            Return Me.cc_tot
        End Get
        Set(ByVal value As Double)
            Me.cc_tot = value
        End Set
    End Property
    Public Property Msgcaja() As String
        Get
            Return Me.cc_msg
        End Get
        Set(ByVal value As String)
            Me.cc_msg = value
        End Set
    End Property

    ' Insertar_caja
    Public Function Insertar_caja(dor As Dcierre) As Boolean
        ' The end time is joined from the current culture's short date and long time strings, so
        ' its text format follows the machine's regional settings; desde is joined from
        ' Loginp.fechalog and Loginp.horalog with a space.
        Dim hasta As String = DateTime.Now.ToShortDateString & " " & DateTime.Now.ToLongTimeString
        ' Starts False and becomes True only after a nonzero row count, so the single Return at
        ' the end covers success, zero rows and errors alike.
        Dim band As Boolean = False

        Try
            ' Conexión a la base de datos
            Conectax()
            Dim queryp As String = "INSERT INTO cajas (vendedor, desde, hasta, Venta_total, msg) VALUES (@ven, @des, @has, @tot, @msg)"

            Using cmd As New MySqlCommand(queryp, connx)
                ' Parámetros
                cmd.Parameters.AddWithValue("@ven", Loginp.id)
                cmd.Parameters.AddWithValue("@des", Loginp.fechalog & " " & Loginp.horalog)
                cmd.Parameters.AddWithValue("@has", hasta)
                cmd.Parameters.AddWithValue("@tot", Totcaja)
                cmd.Parameters.AddWithValue("@msg", Msgcaja)

                ' Ejecutar la consulta y verificar si se insertó el registro
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                If rowsAffected Then
                    MsgBox("El Cierre de caja se registro con EXITO", vbOKOnly)
                    band = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al cerrar caja: " & ex.Message, MsgBoxStyle.Critical)
            band = False
        Finally
            ' Cerrar la conexión a la base de datos
            Dconx()
        End Try

        Return band
    End Function

    'FUNCIÓN Update_log  cerrar sesion del logueo
    Public Function Update_log(dor As Dcierre) As Boolean
        ' Sets cerrado=1 on every logueos row that has cerrado=0, whoever it belongs to. The
        ' result is True if at least one row changed, so with no open session it returns False and
        ' shows no message.
        Dim exito As Boolean = False
        Try
            ' Estableciendo la conexión a la base de datos
            Conectax()
            Dim Query As String = "UPDATE logueos SET cerrado=1 WHERE cerrado=0"
            Using cmd As New MySqlCommand(Query, connx)
                cmd.Parameters.AddWithValue("@ven", Loginp.id)

                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                If rowsAffected Then
                    exito = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al cerrar sesión en la base de datos: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try

        Return exito 'MODIFICADO OK 
    End Function
End Class
