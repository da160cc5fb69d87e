' Holds a button's text, code, description and neg value, and writes or reads them in the MySQL
' table botones. Update_bot1 and Update_bot2 write this instance's values into the rows with Id 1
' and Id 2. Selec_bot returns a reader over the row whose Id equals Idbotones. The caller builds
' the object with the four-value constructor before an update, or with the id constructor before
' Selec_bot. Each method calls Conectax(False) before its command; the updates close with Dconx()
' in Finally, while Selec_bot leaves closing to the returned reader.
Imports MySql.Data.MySqlClient

Public Class Dbotones
    Inherits Conect

    ''' <summary>
    ''' The id is stored as String; the Integer property and constructor convert to and from it
    ''' implicitly.
    ''' </summary>
    Private bt_id As String
    Private bt_txt As String
    Private bt_cod As String
    Private bt_des As String
    Private bt_neg As Integer
    '/////////////////////////////////////////////////////////////////

    Sub New(ByVal txt As String, ByVal cod As String, ByVal des As String, ByVal neg As Integer) '_// Insertar botones
        bt_txt = txt
        bt_cod = cod
        bt_des = des
        bt_neg = neg

    End Sub

    Sub New(ByVal id As Integer) '// para leer la configuración de un botón
        bt_id = id
    End Sub


    '////////////////////////////////////////////////////////////////////////////////////////////////////////////
    Public Property Idbotones As Integer
        Get
            Return bt_id
        End Get
        Set(ByVal value As Integer)
            bt_id = value
        End Set
    End Property

    Public Property Txtbotones As String
        Get
            Return bt_txt
        End Get
        Set(ByVal value As String)
            bt_txt = value
        End Set
    End Property

    Public Property Codbotones As String
        Get
            Return bt_cod
        End Get
        Set(ByVal value As String)
            bt_cod = value
        End Set
    End Property

    Public Property Desbotones As String
        Get
            Return bt_des
        End Get
        Set(ByVal value As String)
            bt_des = value
        End Set
    End Property

    Public Property Negbotones As Integer
        Get
            Return bt_neg
        End Get
        Set(ByVal value As Integer)
            bt_neg = value
        End Set
    End Property


    Public Function Update_bot1(ByVal dor As Dbotones) As Boolean
        ' Called before Try, so a connection failure propagates to the caller rather than
        ' returning False.
        Conectax(False)
        Try
            Dim sql As String '// Actualiza los botones
            ' The row is fixed to Id 1 whatever Idbotones holds.
            sql = "UPDATE botones SET txt=@txt, cod=@cod, des=@des, neg=@neg WHERE Id=1"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@txt", Me.Txtbotones)
                comando.Parameters.AddWithValue("@cod", Me.Codbotones)
                comando.Parameters.AddWithValue("@des", Me.Desbotones)
                comando.Parameters.AddWithValue("@neg", Me.Negbotones)
                ' Zero affected rows, for instance when no row has Id 1, shows a notice and
                ' returns False instead of the success message.
                If comando.ExecuteNonQuery() > 0 Then
                    MsgBox("La Configuración del Botón se ha guardado con ÉXITO", vbApplicationModal)
                    Return True
                Else
                    MsgBox("No se actualizó ningún registro.", vbApplicationModal)
                    Return False
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, vbApplicationModal)
            Return False
        Finally
            Dconx()
        End Try
    End Function

    Public Function Update_bot2(ByVal dor As Dbotones) As Boolean
        Conectax(False)
        Try
            Dim sql As String '// Actualiza los botones
            ' Same as Update_bot1 except for the Id in the WHERE clause; keep the two in step.
            sql = "UPDATE botones SET txt=@txt, cod=@cod, des=@des, neg=@neg WHERE Id=2"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@txt", Me.Txtbotones)
                comando.Parameters.AddWithValue("@cod", Me.Codbotones)
                comando.Parameters.AddWithValue("@des", Me.Desbotones)
                comando.Parameters.AddWithValue("@neg", Me.Negbotones)
                If comando.ExecuteNonQuery() > 0 Then
                    MsgBox("La Configuración del Botón se ha guardado con ÉXITO", vbApplicationModal)
                    Return True
                Else
                    MsgBox("No se actualizó ningún registro.", vbApplicationModal)
                    Return False
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error: " & ex.Message, vbApplicationModal)
            Return False
        Finally
            Dconx()
        End Try
    End Function


    Public Function Selec_bot(ByVal dor As Dbotones) As MySqlDataReader '// lee los botones
        Conectax(False)
        Try
            Dim sqlco As String = "SELECT * FROM botones WHERE Id=@id"            ' lee botones
            Dim comando As New MySqlCommand(sqlco, connx)
            comando.Parameters.AddWithValue("@id", Me.Idbotones)
            ' CommandBehavior.CloseConnection makes closing the returned reader also close connx,
            ' so the caller must close it; on failure the connection is closed here and Nothing is
            ' returned.
            Return comando.ExecuteReader(CommandBehavior.CloseConnection)
        Catch ex As Exception
            MsgBox("Error al leer botones: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing
        End Try
    End Function

End Class
