' Records a cash register close in the MySQL table cajas and marks open login sessions as closed
' in logueos. Insertar_caja takes the seller and session start from Loginp and the end time from
' the system clock. It takes only the total and message from this instance, which the New(tot,
' msg) constructor fills. Update_log needs no instance values. Both methods call Conectax(False)
' inside Try, close with Dconx() in Finally and return the status kept in est.
Imports MySql.Data.MySqlClient

Public Class Dcierre
    Inherits Conect

    Private cc_id As Integer
    Private cc_ven As Integer
    Private cc_des As Date
    Private cc_has As Date
    Private cc_tot As Double
    Private cc_msg As String
    '////////////////////////////////////////////////////////////////////////

    Sub New(ByVal tot As Double, ByVal msg As String)
        cc_tot = tot
        cc_msg = msg

    End Sub
    Sub New(ByVal id As Integer) '///////// Para consulta y Actualizar caja
        cc_id = id
    End Sub

    Sub New() '///////// Instruccion de caja
    End Sub

    Public Property Idcaja As Integer
        Get
            Return cc_id
        End Get
        Set(ByVal value As Integer)
            cc_id = value
        End Set
    End Property

    Public Property Vencaja As Integer
        Get
            Return cc_ven
        End Get
        Set(ByVal value As Integer)
            cc_ven = value
        End Set
    End Property

    Public Property Descaja As Date
        Get
            Return cc_des
        End Get
        Set(ByVal value As Date)
            cc_des = value
        End Set
    End Property

    Public Property Hascaja As Date
        Get
            Return cc_has
        End Get
        Set(ByVal value As Date)
            cc_has = value
        End Set
    End Property

    Public Property Totcaja As Double
        Get
            Return cc_tot
        End Get
        Set(ByVal value As Double)
            cc_tot = value
        End Set
    End Property

    Public Property Msgcaja As String
        Get
            Return cc_msg
        End Get
        Set(ByVal value As String)
            cc_msg = value
        End Set
    End Property


    Public Function Insertar_caja(dor As Dcierre) As Boolean
        ' Built as text from the current culture's short date and long time, so the stored end
        ' time follows the machine's regional format.
        Dim hn As String = DateTime.Now.ToShortDateString + " " + DateTime.Now.ToLongTimeString '// hora fecha del sistema
        Dim est As Boolean = False
        Try
            Conectax(False)
            Dim sql As String        '// insertar caja (cierre)
            sql = "INSERT INTO cajas (vendedor, desde, hasta, Venta_total, msg) VALUES (@ven, @des, @has, @tot, @msg)"
            Using comando As New MySqlCommand(sql, connx)
                ' The seller and start time come from Loginp, the start joined from fechalog and
                ' horalog with a space, not from this instance.
                comando.Parameters.AddWithValue("@ven", Loginp.id)
                comando.Parameters.AddWithValue("@des", Loginp.fechalog & " " & Loginp.horalog)
                comando.Parameters.AddWithValue("@has", hn)
                comando.Parameters.AddWithValue("@tot", Me.Totcaja)
                comando.Parameters.AddWithValue("@msg", Me.Msgcaja)
                ' A nonzero row count converts to True; a zero count leaves est False without a
                ' message.
                If comando.ExecuteNonQuery Then
                    MsgBox("El Cierre de caja se registro con EXITO", MsgBoxStyle.ApplicationModal)
                    est = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al cerrar caja: " & ex.Message, MsgBoxStyle.Critical)
            est = False
        Finally
            Dconx()
        End Try
            Return est
    End Function

    Function Update_log(ByVal dor As Dcierre) As Boolean
        Dim est As Boolean = False
        Try
            Conectax(False)
            Dim sql As String   ' Cerrar los logueos abiertos
            ' Closes every row with cerrado=0, whichever seller it belongs to.
            sql = "UPDATE logueos SET cerrado=1 WHERE cerrado=0"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@ven", Loginp.id)
                ' True only if at least one session was open; with none open, est stays False and
                ' no message is shown.
                If comando.ExecuteNonQuery Then
                    est = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al cerrar sesión en la base de datos: " & ex.Message, MsgBoxStyle.Critical)
            est = False
        Finally
            Dconx()
        End Try
            Return est
    End Function

End Class
