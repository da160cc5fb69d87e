''' <summary>
''' Carries one promo item (promo key idp, article code and quantity) and maps it to the promo
''' table, with two extra calls on articulos: a delete by code and a pvp price lookup. Every method
''' opens connx with Conectax and calls Dconx in Finally, and the SQL values come from the
''' instance's properties set by the constructors. Error handling varies: Insertar_propromo rethrows
''' a wrapped exception, and the update and delete methods have no Catch, so their errors reach the
''' caller. precio_art instead shows a message box and returns 0.
''' </summary>
Public Class Dpromo
    Inherits Conect
    Private x_id As Integer
    Private x_idp As String
    Private x_can As Integer
    Private x_art As String

    ' Constructor for inserting a promotion
    Sub New(ByVal idp As String, ByVal cod As String, ByVal can As Integer)
        x_idp = idp
        x_art = cod
        x_can = can
    End Sub

    ' Constructor for updating a promotion
    Sub New(ByVal id As Integer, ByVal idp As String, ByVal cod As String, ByVal can As Integer)
        x_id = id
        x_idp = idp
        x_art = cod
        x_can = can
    End Sub


    ' Constructor for deleting by idp
    Sub New(ByVal idp As String)
        x_idp = idp
    End Sub

    ''' <summary>
    ''' Overloads are chosen by argument type: New(5) sets only the id, while New("5") sets only
    ''' idp.
    ''' </summary>
    Sub New(ByVal id As Integer)
        x_id = id
    End Sub

    ' Default constructor
    Sub New()
    End Sub

    ' Property definitions
    Public Property IdValor() As Integer
        Get
            Return x_id
        End Get
        Set(ByVal Value As Integer)
            x_id = Value
        End Set
    End Property

    Public Property CanValor() As Integer
        Get
            Return x_can
        End Get
        Set(ByVal Value As Integer)
            x_can = Value
        End Set
    End Property

    Public Property IdpValor() As String
        Get
            Return x_idp
        End Get
        Set(ByVal Value As String)
            x_idp = Value
        End Set
    End Property

    Public Property ArtValor() As String
        Get
            Return x_art
        End Get
        Set(ByVal Value As String)
            x_art = Value
        End Set
    End Property

    ' Insert a promotion item
    Function Insertar_propromo(ByVal dor As Dpromo) As Boolean
        Try
            Conectax()
            Dim insert_query As String = "INSERT INTO promo (idp, cod, can) VALUES (@idp, @cod, @can)"
            Using micomando As New MySql.Data.MySqlClient.MySqlCommand(insert_query, connx)
                micomando.Parameters.AddWithValue("@idp", IdpValor)
                micomando.Parameters.AddWithValue("@cod", ArtValor)
                micomando.Parameters.AddWithValue("@can", CanValor)
                ' True only if a row was written. Errors are not shown here but rethrown as a new
                ' Exception carrying the driver message, after Finally has run Dconx.
                Return micomando.ExecuteNonQuery() > 0
            End Using
        Catch ex As Exception
            Throw New Exception("Error al insertar promoción: " & ex.Message)
        Finally
            Dconx()
        End Try
    End Function

    ' Update promotion item
    Function Update_propromo(ByVal dor As Dpromo) As Boolean
        ' Conectax sits outside the Try, so if it throws, Dconx is not called. Later errors have
        ' no Catch and reach the caller after Dconx.
        Conectax()
        Try
            Dim update_query As String = "UPDATE promo SET idp=@idp, cod=@cod, can=@can WHERE id=@id"
            Using micomando As New MySql.Data.MySqlClient.MySqlCommand(update_query, connx)
                ' The row is found by IdValor while idp, cod and can are all overwritten, so every
                ' field must be filled, as the four-argument constructor does.
                micomando.Parameters.AddWithValue("@id", IdValor)
                micomando.Parameters.AddWithValue("@idp", IdpValor)
                micomando.Parameters.AddWithValue("@cod", ArtValor)
                micomando.Parameters.AddWithValue("@can", CanValor)

                If micomando.ExecuteNonQuery() > 0 Then
                    ' Returning from inside the Using and Try still disposes the command and runs
                    ' Dconx.
                    Return True
                End If
            End Using
            Return False
        Finally
            Dconx()
        End Try
    End Function

    ' Delete promotion item by idp
    Function Delete_propromo(ByVal dor As Dpromo) As Boolean
        Conectax()
        Try
            Dim delete_query As String = "DELETE FROM promo WHERE idp = @id"
            Using micomando As New MySql.Data.MySqlClient.MySqlCommand(delete_query, connx)
                ' Removes every promo row that shares this idp, so all items of one promo go
                ' together. True if at least one row was deleted.
                micomando.Parameters.AddWithValue("@id", IdpValor)

                If micomando.ExecuteNonQuery() > 0 Then
                    Return True
                End If
            End Using
            Return False
        Finally
            Dconx()
        End Try
    End Function

    Function Del_promo(ByVal dor As Dpromo) As Boolean
        Conectax()
        Try
            Dim delete_query As String = "DELETE FROM articulos WHERE cod = @cod"
            Using micomando As New MySql.Data.MySqlClient.MySqlCommand(delete_query, connx)
                ' IdpValor is bound against articulos.cod, so the articulos rows whose cod equals
                ' it are removed.
                micomando.Parameters.AddWithValue("@cod", IdpValor)

                If micomando.ExecuteNonQuery() > 0 Then
                    ' The confirmation shows only when a row was deleted; with no match the method
                    ' returns False silently.
                    MessageBox.Show("La promo se ha Eliminado con éxito")
                    Return True
                End If
            End Using
            Return False
        Finally
            Dconx()
        End Try
    End Function
    Public Function precio_art(cod) As Double
        Dim importe As Double = 0.0
        Conectax()
        Try
            Dim consulta As String = "SELECT * From articulos Where cod=@idp"
            Using midata As MySql.Data.MySqlClient.MySqlCommand = New MySql.Data.MySqlClient.MySqlCommand(consulta, connx)
                ' Reads pvp from the first articulos row with this cod. importe stays 0 when no
                ' row matches, pvp is NULL, or the query fails after the message box.
                midata.Parameters.AddWithValue("@idp", cod)
                Using minireader As MySql.Data.MySqlClient.MySqlDataReader = midata.ExecuteReader()
                    If minireader.Read AndAlso Not IsDBNull(minireader("pvp")) Then
                        importe = Convert.ToDouble(minireader("pvp"))
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener precio: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try
        Return importe
    End Function

End Class
