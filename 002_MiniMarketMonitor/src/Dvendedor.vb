Imports MySql.Data.MySqlClient

''' <summary>
''' Mirrors one row of vendedores. The write methods use Conecta and conn and close with Dconx in
''' Finally, so the connection is released on success or exception. The name lookups close with Dcon
''' instead.
''' </summary>
Public Class Dvendedor
    Inherits Conect
    Dim tc_id As Integer
    Dim tc_nom, tc_tel, tc_dire, tc_ciu, tc_ema, tc_user, tc_pass As String
    Dim tc_niv As Integer
    Dim tc_sql As String
    ''' <summary>
    ''' Creates a new seller without id or password. Here the order is nom, tel, ema, dire, ciu,
    ''' while the id overloads take dire, ciu, ema. Email therefore moves from third to sixth place
    ''' between overloads.
    ''' </summary>
    Sub New(ByVal nom As String, ByVal tel As String, ByVal ema As String, ByVal dire As String, ByVal ciu As String, ByVal user As String, ByVal niv As Integer)
        tc_nom = nom
        tc_tel = tel
        tc_dire = dire
        tc_ciu = ciu
        tc_ema = ema
        tc_user = user
        tc_niv = niv
    End Sub
    ''' <summary>
    ''' An existing seller without a password. This is the shape Update_tec needs, since it never
    ''' writes passw.
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal niv As Integer)
        tc_id = id
        tc_nom = nom
        tc_tel = tel
        tc_dire = dire
        tc_ciu = ciu
        tc_ema = ema
        tc_user = user
        tc_niv = niv
    End Sub
    ''' <summary>
    ''' A full row including password. This is the shape New_tec needs, because it overwrites every
    ''' column.
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal dire As String, ByVal ciu As String, ByVal ema As String, ByVal user As String, ByVal pass As String, ByVal niv As Integer)
        tc_id = id
        tc_nom = nom
        tc_tel = tel
        tc_dire = dire
        tc_ciu = ciu
        tc_ema = ema
        tc_user = user
        tc_pass = pass
        tc_niv = niv
    End Sub
    Sub New(ByVal id As Integer)
        tc_id = id
    End Sub
    ''' <summary>
    ''' Sets exactly the two values Update_pass2 reads.
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal pass As String)
        tc_id = id
        tc_pass = pass
    End Sub
    Sub New(ByVal sql As String)
        tc_sql = sql
    End Sub
    Public Property Idtecnico() As Integer
        Get
            Return tc_id
        End Get
        Set(ByVal value As Integer)
            tc_id = value
        End Set
    End Property
    Public Property Nomtecnico() As String
        Get
            Return tc_nom
        End Get
        Set(ByVal value As String)
            tc_nom = value
        End Set
    End Property
    Public Property Ciutecnico() As String
        Get
            Return tc_ciu
        End Get
        Set(ByVal value As String)
            tc_ciu = value
        End Set
    End Property
    Public Property Teltecnico() As String
        Get
            Return tc_tel
        End Get
        Set(ByVal value As String)
            tc_tel = value
        End Set
    End Property
    Public Property Ematecnico() As String
        Get
            Return tc_ema
        End Get
        Set(ByVal value As String)
            tc_ema = value
        End Set
    End Property
    Public Property Dirtecnico() As String
        Get
            Return tc_dire
        End Get
        Set(ByVal value As String)
            tc_dire = value
        End Set
    End Property
    Public Property Usertecnico() As String
        Get
            Return tc_user
        End Get
        Set(ByVal value As String)
            tc_user = value
        End Set
    End Property
    Public Property Passtecnico() As String
        Get
            Return tc_pass
        End Get
        Set(ByVal value As String)
            tc_pass = value
        End Set
    End Property
    Public Property Nivtecnico() As Integer
        Get
            Return tc_niv
        End Get
        Set(ByVal value As Integer)
            tc_niv = value
        End Set
    End Property
    Public Property Sqltecnico() As String
        Get
            Return tc_sql
        End Get
        Set(ByVal value As String)
            tc_sql = value
        End Set
    End Property
    Public Function Insertar_tec(ByVal dor As Dvendedor) As Boolean
        Dim registroExitoso As Boolean = False
        Try
            Conecta(False)
            Dim consulta As String = "INSERT INTO vendedores (nom, tel, dir, ciu, ema, usua, passw, nivel) " &
                         "VALUES (@nom, @tel, @dir, @ciu, @ema, @user, @pass, @niv)"
            Using comando As New MySqlCommand(consulta, conn)
                comando.Parameters.AddWithValue("@nom", Nomtecnico)
                comando.Parameters.AddWithValue("@tel", Teltecnico)
                comando.Parameters.AddWithValue("@dir", Dirtecnico)
                comando.Parameters.AddWithValue("@ciu", Ciutecnico)
                comando.Parameters.AddWithValue("@ema", Ematecnico)
                comando.Parameters.AddWithValue("@user", Usertecnico)
                ' New sellers get a fixed initial password literal instead of Passtecnico, which
                ' is why the first constructor takes no password. Update_pass writes the same
                ' literal.
                comando.Parameters.AddWithValue("@pass", "1234")
                comando.Parameters.AddWithValue("@niv", Nivtecnico)
                Dim filasAfectadas As Integer = comando.ExecuteNonQuery()
                ' Success means one row was inserted. Zero rows or an exception leaves the result
                ' False.
                If filasAfectadas <> 0 Then
                    MsgBox("El Vendedor se ha Guardado con EXITO")
                    registroExitoso = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al guardar Vendedor: " & ex.Message, MsgBoxStyle.Critical)
            registroExitoso = False
        Finally
            Dconx()
        End Try
        Return registroExitoso
    End Function
    Public Function New_tec(ByVal dor As Dvendedor) As Boolean
        Dim resultado As Boolean = False

        Try
            Conecta(False)

            ' Overwrites every column including passw. The object must therefore already hold the
            ' password to keep, for example from the nine-argument constructor.
            Dim consulta As String = "UPDATE vendedores SET nom=@nom ,tel=@tel ,dir=@dir ,ciu=@ciu ,ema=@ema ,usua=@user ,passw=@pass ,nivel=@niv WHERE Id=@id"

            Using cmd As New MySqlCommand(consulta, conn)
                cmd.Parameters.AddWithValue("@nom", Nomtecnico)
                cmd.Parameters.AddWithValue("@tel", Teltecnico)
                cmd.Parameters.AddWithValue("@dir", Dirtecnico)
                cmd.Parameters.AddWithValue("@ciu", Ciutecnico)
                cmd.Parameters.AddWithValue("@ema", Ematecnico)
                cmd.Parameters.AddWithValue("@user", Usertecnico)
                cmd.Parameters.AddWithValue("@pass", Passtecnico)
                cmd.Parameters.AddWithValue("@niv", Nivtecnico)
                cmd.Parameters.AddWithValue("@id", Idtecnico)

                Dim registrosAfectados As Integer = cmd.ExecuteNonQuery()

                ' Unlike Update_tec, no message is shown on success, so callers report the result
                ' themselves.
                If registrosAfectados <> 0 Then
                    resultado = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar Vendedor: " & ex.Message, MsgBoxStyle.Critical)
            resultado = False
        Finally

            Dconx()
        End Try

        Return resultado
    End Function
    Public Function Update_tec(ByVal dor As Dvendedor) As Boolean
        Dim resultado As Boolean = False

        Try
            Conecta(False)

            ' Same update as New_tec but without passw, so editing profile data leaves the
            ' seller's password as it was.
            Dim consulta As String = "UPDATE vendedores SET nom=@nom , tel=@tel , dir=@dir , ciu=@ciu , ema=@ema , usua=@user , nivel=@niv WHERE Id=@id"

            Using cmd As New MySqlCommand(consulta, conn)
                cmd.Parameters.AddWithValue("@nom", Nomtecnico)
                cmd.Parameters.AddWithValue("@tel", Teltecnico)
                cmd.Parameters.AddWithValue("@dir", Dirtecnico)
                cmd.Parameters.AddWithValue("@ciu", Ciutecnico)
                cmd.Parameters.AddWithValue("@ema", Ematecnico)
                cmd.Parameters.AddWithValue("@user", Usertecnico)
                cmd.Parameters.AddWithValue("@niv", Nivtecnico)
                cmd.Parameters.AddWithValue("@id", Idtecnico)
                Dim registrosAfectados As Integer = cmd.ExecuteNonQuery()
                ' Zero affected rows means no seller matched Idtecnico. The result is then False
                ' and no message is shown.
                If registrosAfectados <> 0 Then
                    MsgBox("El Vendedor se ha Modificado con EXITO")
                    resultado = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar Vendedor: " & ex.Message, MsgBoxStyle.Critical)
            resultado = False
        Finally
            Dconx()
        End Try
        Return resultado
    End Function
    Public Function Update_pass(ByVal dor As Dvendedor) As Boolean
        Dim resultado As Boolean = False
        Try
            Conecta(False)
            Dim consulta As String = "UPDATE vendedores SET passw=@pass WHERE Id=@id"
            Using cmd As New MySqlCommand(consulta, conn)
                ' Resets the stored password to the same fixed literal Insertar_tec uses,
                ' regardless of Passtecnico. Only Idtecnico is read from the object.
                cmd.Parameters.AddWithValue("@pass", "1234")
                cmd.Parameters.AddWithValue("@id", Idtecnico)
                Dim registrosAfectados As Integer = cmd.ExecuteNonQuery()
                If registrosAfectados <> 0 Then
                    MsgBox("La Contraseña se ha Restablecido con EXITO")
                    resultado = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar Contraseña: " & ex.Message, MsgBoxStyle.Critical)
            resultado = False
        Finally
            Dconx()
        End Try
        Return resultado
    End Function
    Public Function Update_pass2(ByVal dor As Dvendedor) As Boolean
        Dim resultado As Boolean = False

        Try
            Conecta(False)
            Dim consulta As String = "UPDATE vendedores SET passw=@pass WHERE Id=@id"
            Using cmd As New MySqlCommand(consulta, conn)
                ' Unlike Update_pass, this writes Passtecnico exactly as held. The caller supplies
                ' the new value, for example through the (id, pass) constructor.
                cmd.Parameters.AddWithValue("@pass", Passtecnico)
                cmd.Parameters.AddWithValue("@id", Idtecnico)
                Dim registrosAfectados As Integer = cmd.ExecuteNonQuery()
                If registrosAfectados <> 0 Then
                    MsgBox("La Contraseña se ha Cambiado con EXITO")
                    resultado = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar Contraseña: " & ex.Message, MsgBoxStyle.Critical)
            resultado = False
        Finally
            Dconx()
        End Try

        Return resultado
    End Function

    ''' <summary>
    ''' Returns the name for Idtecnico. It returns an empty string when no row matches or the query
    ''' throws.
    ''' </summary>
    Public Function Nom_tec(ByVal dor As Dvendedor) As String
        Dim Nom As String = ""

        Try
            Conecta(False)


            Dim sql As String = "SELECT nom FROM vendedores WHERE Id=@ven"
            Dim cmd As MySqlCommand = New MySqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@ven", Idtecnico)
            Dim mynom As MySqlDataReader = cmd.ExecuteReader()

            ' Read is called once, so only the first matching row is used.
            If mynom.Read Then
                Nom = mynom("nom").ToString()
            End If
            mynom.Close()
        Catch ex As Exception
            MsgBox(ex.Message)
        Finally
            ' This lookup closes with Dcon, not the Dconx used by the write methods.
            Dcon()
        End Try

        Return Nom
    End Function
    ''' <summary>
    ''' Returns an open reader instead of a value. The caller reads nom from it and must close it.
    ''' </summary>
    Public Function Nom_tec2(ByVal dor As Dvendedor) As MySqlDataReader
        Try
            Conecta(False)
            Dim sql As String = "SELECT nom FROM vendedores WHERE id=@ven"
            Dim cmd As MySqlCommand = New MySqlCommand(sql, conn)
            cmd.Parameters.AddWithValue("@ven", Idtecnico)
            ' CloseConnection makes closing the reader also close conn. This is what lets the
            ' reader stay usable after this method returns.
            Dim Dr As MySqlDataReader = cmd.ExecuteReader(CommandBehavior.CloseConnection)
            ' HasRows does not advance the reader, so the caller must still call Read before
            ' reading nom.
            If (Dr.HasRows) Then
                Return Dr
            Else
                ' When there are no rows, the reader and connection are closed here and Nothing is
                ' returned. Callers must test for Nothing before reading.
                Dr.Close()
                Dcon()
                Return Nothing
            End If
        Catch ex As Exception
            ' On error the message is shown and Nothing is returned, the same as the empty case.
            MsgBox(ex.Message)
            Dcon()
            Return Nothing
        End Try
    End Function

End Class
