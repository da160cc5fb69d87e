' Holds the text, code, description and neg value of one configurable button, and reads or writes
' rows of the botones table through the inherited connx connection. Update_bot1 and Update_bot2
' write the four values of this instance to a fixed row, Id 1 or Id 2, and report the outcome in a
' message box. Selec_bot reads the row whose Id equals Idbotones and hands back an open reader.
Imports MySql.Data.MySqlClient

Public Class Dbotones
    Inherits Conect
    ''' <summary>
    ''' bt_id is a String even though it is set and read as Integer: New(2) stores "2", and
    ''' Idbotones converts it back to 2 with CInt on each read.
    ''' </summary>
    Private bt_id, bt_txt, bt_cod, bt_des As String
    Private bt_neg As Integer
    ''' <summary>
    ''' Sets the four values both update methods bind; the id is not taken because each update
    ''' method names its own row.
    ''' </summary>
    Public Sub New(ByVal txt As String, ByVal cod As String, ByVal des As String, ByVal neg As Integer)
        Me.bt_txt = txt
        Me.bt_cod = cod
        Me.bt_des = des
        Me.bt_neg = neg
    End Sub
    ''' <summary>
    ''' Used for Selec_bot, which needs nothing but the id.
    ''' </summary>
    Public Sub New(ByVal id As Integer)
        Me.bt_id = id
    End Sub

    Public Property Idbotones() As Integer
        Get
            Return CInt(Me.bt_id)
        End Get
        Set(ByVal value As Integer)
            Me.bt_id = value
        End Set
    End Property
    Public Property Txtbotones() As String
        Get
            Return Me.bt_txt
        End Get
        Set(ByVal value As String)
            Me.bt_txt = value
        End Set
    End Property
    Public Property Codbotones() As String
        Get
            Return Me.bt_cod
        End Get
        Set(ByVal value As String)
            Me.bt_cod = value
        End Set
    End Property
    Public Property Desbotones() As String
        Get
            Return Me.bt_des
        End Get
        Set(ByVal value As String)
            Me.bt_des = value
        End Set
    End Property

    Public Property Negbotones() As Integer
        Get
            Return Me.bt_neg
        End Get
        Set(ByVal value As Integer)
            Me.bt_neg = value
        End Set
    End Property

    ''' <summary>
    ''' Writes to the row with Id 1 whatever Idbotones holds. Conectax sits before the Try, so an
    ''' exception from it reaches the caller without Dconx running.
    ''' </summary>
    Public Function Update_bot1(dor As Dbotones) As Boolean
        Conectax() 'abre la conexion
        Try
            Dim Query As String = "UPDATE botones SET txt=@txt, cod=@cod, des=@des, neg=@neg WHERE Id=1"
            Using cmd As New MySqlCommand(Query, connx)
                cmd.Parameters.AddWithValue("@txt", Txtbotones)
                cmd.Parameters.AddWithValue("@cod", Codbotones)
                cmd.Parameters.AddWithValue("@des", Desbotones)
                cmd.Parameters.AddWithValue("@neg", Negbotones)
                Dim affectedRows = cmd.ExecuteNonQuery()
                ' A zero count shows the no-record message and returns False instead of raising an
                ' error.
                If affectedRows > 0 Then
                    MsgBox("La Configuración del Botón se ha guardado con ÉXITO", vbApplicationModal + vbOKOnly)
                    Update_bot1 = True
                Else
                    MsgBox("No se actualizó ningún registro.", vbApplicationModal + vbOKOnly)
                    Update_bot1 = False
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, vbApplicationModal + vbOKOnly)
            Update_bot1 = False
        Finally
            Dconx()
        End Try
    End Function

    ''' <summary>
    ''' Same as Update_bot1, except that the target row is Id 2.
    ''' </summary>
    Public Function Update_bot2(dor As Dbotones) As Boolean
        Conectax() 'abre la conexion
        Try
            Dim Query As String = "UPDATE botones SET txt=@txt, cod=@cod, des=@des, neg=@neg WHERE Id=2"
            Using cmd As New MySqlCommand(Query, connx)
                cmd.Parameters.AddWithValue("@txt", Txtbotones)
                cmd.Parameters.AddWithValue("@cod", Codbotones)
                cmd.Parameters.AddWithValue("@des", Desbotones)
                cmd.Parameters.AddWithValue("@neg", Negbotones)
                Dim affectedRows = cmd.ExecuteNonQuery()
                If affectedRows > 0 Then
                    MsgBox("La Configuración del Botón se ha guardado con ÉXITO", vbApplicationModal + vbOKOnly)
                    Update_bot2 = True
                Else
                    MsgBox("No se actualizó ningún registro.", vbApplicationModal + vbOKOnly)
                    Update_bot2 = False
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, vbApplicationModal + vbOKOnly)
            Update_bot2 = False
        Finally
            Dconx()
        End Try
    End Function

    'IMPORTANTE!! LOS NÚMEROS DE BOTON (1, 2 y 3 sólo permitidos) DEFINEN EL TIPO DE BOTON, ESTE CAMPO SE INFIERE DEL (id numerico del boton) y NO DEBE SER MODIFICABLE NI MOSTRABLE PÁRA NO CONFUNDIR.
    Public Function Selec_bot(dor As Dbotones) As MySqlDataReader
        Conectax()
        Try
            Dim Query As String = "SELECT * FROM botones WHERE Id=@id"
            Dim cmd As New MySqlCommand(Query, connx)
            cmd.Parameters.AddWithValue("@id", Idbotones)
            ' CommandBehavior.CloseConnection makes closing the returned reader also close connx.
            ' For that reason Dconx is called only on the error path, where no reader exists.
            Selec_bot = cmd.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            MsgBox("Error al leer botones: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing
        End Try
    End Function

End Class
