''' <summary>
''' Manages seller accounts in the vendedores table: insert, full update, update without password,
''' password reset or change, and name lookup by id. Each method reads this instance's properties,
''' opens the inherited conn connection through Conecta and runs one parameterized command. The
''' write methods report through message boxes, return True only when at least one row was affected,
''' and close through Dconx in Finally. The two lookups close through Dcon instead, and Nom_tec2
''' hands its open reader back to the caller, who then owns the connection until that reader is
''' closed.
''' </summary>
Public Class Dvendedor : Inherits Conect
    Private tc_id As Integer
    Private tc_nom As String
    Private tc_tel As String
    Private tc_dire As String
    Private tc_ciu As String
    Private tc_ema As String
    Private tc_user As String
    Private tc_pass As String
    Private tc_niv As Integer

    Private tc_sql As String

    ''' <summary>
    ''' Arguments arrive in a different order than in the other overloads, with email coming before
    ''' address and city here. The id and password are left unset, which fits Insertar_tec, where
    ''' the id is not bound and the password is fixed.
    ''' </summary>
    Public Sub New(nom As String, tel As String, ema As String, dire As String, ciu As String, user As String, niv As Integer)
        tc_nom = nom
        tc_tel = tel
        tc_dire = dire
        tc_ciu = ciu
        tc_ema = ema
        tc_user = user
        tc_niv = niv
    End Sub

    ''' <summary>
    ''' Carries every field except the password, which is exactly what Update_tec binds.
    ''' </summary>
    Public Sub New(id As Integer, nom As String, tel As String, dire As String, ciu As String, ema As String, user As String, niv As Integer)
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
    ''' Carries every field including the password, since New_tec binds all nine values.
    ''' </summary>
    Public Sub New(id As Integer, nom As String, tel As String, dire As String, ciu As String, ema As String, user As String, pass As String, niv As Integer)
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

    ''' <summary>
    ''' Id only, which is enough for Update_pass and both name lookups.
    ''' </summary>
    Public Sub New(id As Integer)
        tc_id = id
    End Sub

    ''' <summary>
    ''' Id plus password, the two values Update_pass2 writes.
    ''' </summary>
    Public Sub New(id As Integer, pass As String)
        tc_id = id
        tc_pass = pass
    End Sub

    Public Sub New(sql As String)
        tc_sql = sql
    End Sub

    Public Property Idtecnico As Integer
        Get
            Return tc_id
        End Get
        Set(value As Integer)
            tc_id = value
        End Set
    End Property

    Public Property Nomtecnico As String
        Get
            Return tc_nom
        End Get
        Set(value As String)
            tc_nom = value
        End Set
    End Property

    Public Property Ciutecnico As String
        Get
            Return tc_ciu
        End Get
        Set(value As String)
            tc_ciu = value
        End Set
    End Property

    Public Property Teltecnico As String
        Get
            Return tc_tel
        End Get
        Set(value As String)
            tc_tel = value
        End Set
    End Property

    Public Property Ematecnico As String
        Get
            Return tc_ema
        End Get
        Set(value As String)
            tc_ema = value
        End Set
    End Property

    Public Property Dirtecnico As String
        Get
            Return tc_dire
        End Get
        Set(value As String)
            tc_dire = value
        End Set
    End Property

    Public Property Usertecnico As String
        Get
            Return tc_user
        End Get
        Set(value As String)
            tc_user = value
        End Set
    End Property

    Public Property Passtecnico As String
        Get
            Return tc_pass
        End Get
        Set(value As String)
            tc_pass = value
        End Set
    End Property

    Public Property Nivtecnico As Integer
        Get
            Return tc_niv
        End Get
        Set(value As Integer)
            tc_niv = value
        End Set
    End Property

    Public Property Sqltecnico As String
        Get
            Return tc_sql
        End Get
        Set(value As String)
            tc_sql = value
        End Set
    End Property

    Public Function Insertar_tec(ByVal dor As Dvendedor) As Boolean
        Dim guardar As Boolean = False
        Try
            Conecta()
            Dim sqlp As String

            ' The id column is not listed, so the database assigns it and Idtecnico plays no part
            ' here.
            sqlp = "INSERT INTO vendedores (nom, tel, dir, ciu, ema, usua, passw, nivel) VALUES (@nom, @tel, @dir, @ciu, @ema, @user, @pass, @niv)"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sqlp, conn)

                cmdp.Parameters.AddWithValue("@nom", Nomtecnico)
                cmdp.Parameters.AddWithValue("@tel", Teltecnico)
                cmdp.Parameters.AddWithValue("@dir", Dirtecnico)
                cmdp.Parameters.AddWithValue("@ciu", Ciutecnico)
                cmdp.Parameters.AddWithValue("@ema", Ematecnico)
                cmdp.Parameters.AddWithValue("@user", Usertecnico)
                ' Every new seller starts with the same fixed password, regardless of Passtecnico;
                ' Update_pass restores that value and Update_pass2 replaces it.
                cmdp.Parameters.AddWithValue("@pass", "1234")
                cmdp.Parameters.AddWithValue("@niv", Nivtecnico)
                '_-------------------------------------------------
                Dim filas As Integer = cmdp.ExecuteNonQuery()
                ' One inserted row gives filas = 1 and triggers the success message; an exception,
                ' such as a rejected value, goes to the Catch and returns False.
                If filas <> 0 Then
                    MsgBox("El Vendedor se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    guardar = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al guardar Vendedor: " & ex.Message, MsgBoxStyle.Critical)
            guardar = False
        Finally
            Dconx()
        End Try

        Return guardar
    End Function

    Public Function New_tec(ByVal dor As Dvendedor) As Boolean
        Dim exito As Boolean = False

        Try
            Conecta()

            ' Overwrites every column, password included, for the row whose Id equals Idtecnico,
            ' so Passtecnico must already hold the password to keep.
            Dim sql As String = "UPDATE vendedores SET nom=@nom ,tel=@tel ,dir=@dir ,ciu=@ciu ,ema=@ema ,usua=@user ,passw=@pass ,nivel=@niv WHERE Id=@id"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
                cmdp.Parameters.AddWithValue("@nom", Nomtecnico)
                cmdp.Parameters.AddWithValue("@tel", Teltecnico)
                cmdp.Parameters.AddWithValue("@dir", Dirtecnico)
                cmdp.Parameters.AddWithValue("@ciu", Ciutecnico)
                cmdp.Parameters.AddWithValue("@ema", Ematecnico)
                cmdp.Parameters.AddWithValue("@user", Usertecnico)
                cmdp.Parameters.AddWithValue("@pass", Passtecnico)
                cmdp.Parameters.AddWithValue("@niv", Nivtecnico)
                cmdp.Parameters.AddWithValue("@id", Idtecnico)
                '-------------------------------------------------------------------
                Dim filas As Integer = cmdp.ExecuteNonQuery()
                ' Unlike Update_tec, success is silent here and only the Boolean tells the caller;
                ' an Idtecnico with no row returns False with no message.
                If filas <> 0 Then
                    exito = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar Vendedor: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try

        Return exito
    End Function

    Public Function Update_tec(ByVal dor As Dvendedor) As Boolean
        Dim exito As Boolean = False

        Try
            Conecta()

            ' Same as New_tec but without passw, so the stored password is left as it was.
            Dim sql As String = "UPDATE vendedores SET nom=@nom , tel=@tel , dir=@dir , ciu=@ciu , ema=@ema , usua=@user , nivel=@niv WHERE Id=@id"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
                cmdp.Parameters.AddWithValue("@nom", Nomtecnico)
                cmdp.Parameters.AddWithValue("@tel", Teltecnico)
                cmdp.Parameters.AddWithValue("@dir", Dirtecnico)
                cmdp.Parameters.AddWithValue("@ciu", Ciutecnico)
                cmdp.Parameters.AddWithValue("@ema", Ematecnico)
                cmdp.Parameters.AddWithValue("@user", Usertecnico)
                cmdp.Parameters.AddWithValue("@niv", Nivtecnico)
                cmdp.Parameters.AddWithValue("@id", Idtecnico)
                '-------------------------------------------------------------------
                Dim filas As Integer = cmdp.ExecuteNonQuery()
                If filas <> 0 Then
                    MsgBox("El Vendedor se ha Modificado con EXITO", MsgBoxStyle.ApplicationModal)
                    exito = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar Vendedor: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try

        Return exito
    End Function

    Public Function Update_pass(ByVal dor As Dvendedor) As Boolean
        Dim exito As Boolean = False

        Try
            Conecta()

            ' Resets the password of row Idtecnico to the same fixed literal that Insertar_tec
            ' assigns.
            Dim sql As String = "UPDATE vendedores SET passw=@pass WHERE Id=@id"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
                ' Passtecnico is not read, so any instance carrying an id is enough.
                cmdp.Parameters.AddWithValue("@pass", "1234")
                cmdp.Parameters.AddWithValue("@id", Idtecnico)
                '-------------------------------------------------------------------
                Dim filas As Integer = cmdp.ExecuteNonQuery()
                If filas <> 0 Then
                    MsgBox("La Contraseña se ha Restablecido con EXITO", MsgBoxStyle.ApplicationModal)
                    exito = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar Contraseña: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try

        Return exito
    End Function

    Public Function Update_pass2(ByVal dor As Dvendedor) As Boolean
        Dim exito As Boolean = False

        Try
            Conecta()

            Dim sql As String = "UPDATE vendedores SET passw=@pass WHERE Id=@id"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sql, conn)
                ' Unlike Update_pass, the new password comes from Passtecnico and is stored as
                ' given.
                cmdp.Parameters.AddWithValue("@pass", Passtecnico)
                cmdp.Parameters.AddWithValue("@id", Idtecnico)
                '-------------------------------------------------------------------
                Dim filas As Integer = cmdp.ExecuteNonQuery()
                If filas <> 0 Then
                    MsgBox("La Contraseña se ha Cambiado con EXITO", MsgBoxStyle.ApplicationModal)
                    exito = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar Contraseña: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try

        Return exito
    End Function

    ''' <summary>
    ''' Returns the seller's name for Idtecnico as plain text, opening and closing the connection
    ''' within the call.
    ''' </summary>
    Public Function Nom_tec(ByVal dor As Dvendedor) As String
        ' Starts empty, so a missing id and a failed query both return an empty string, and the
        ' caller cannot tell them apart.
        Dim nomt As String = ""
        Try
            Conecta()

            Dim SQLN As String = "SELECT nom FROM vendedores WHERE Id=@ven"
            Dim cmdn As New MySql.Data.MySqlClient.MySqlCommand(SQLN, conn)

            cmdn.Parameters.AddWithValue("@ven", Idtecnico)

            Dim drn As MySql.Data.MySqlClient.MySqlDataReader
            drn = cmdn.ExecuteReader()

            ' Only the first returned row is read, and drn is closed before the Finally block
            ' disconnects.
            If drn.Read() Then
                nomt = drn("nom").ToString
            End If

            drn.Close()
        Catch ex As Exception
            ' The error is shown without the Critical style, and nomt stays empty.
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal)
        Finally
            Dcon()
        End Try

        Return nomt
    End Function

    ''' <summary>
    ''' Returns an open reader positioned before its first row, rather than a string as Nom_tec
    ''' does; the caller reads nom from it.
    ''' </summary>
    Public Function Nom_tec2(ByVal dor As Dvendedor) As MySql.Data.MySqlClient.MySqlDataReader
        Dim dr As MySql.Data.MySqlClient.MySqlDataReader

        Try
            Conecta()

            Dim SQL2 As String = "SELECT nom FROM vendedores WHERE id=@ven"

            Dim cmd2 As New MySql.Data.MySqlClient.MySqlCommand(SQL2, conn)

            cmd2.Parameters.AddWithValue("@ven", Idtecnico)

            ' CloseConnection ties conn to the reader, so closing the returned reader also closes
            ' the connection; the caller must close it after reading nom.
            dr = cmd2.ExecuteReader(CommandBehavior.CloseConnection)
            ' With no matching row, the reader and connection are closed here and Nothing is
            ' returned, so callers must check for Nothing before calling Read.
            If dr.HasRows Then
                Return dr
            Else
                dr.Close()
                Dcon()
                Return Nothing

            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.ApplicationModal)
            ' After an exception, the connection is released here and Nothing is returned, the
            ' same result as for a missing id.
            Dcon()
            Return Nothing
        End Try
    End Function

End Class
