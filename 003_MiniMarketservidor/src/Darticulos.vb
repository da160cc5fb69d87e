' Holds one row of the articulos table in private fields exposed through properties, and runs the
' INSERT, SELECT and UPDATE statements for that row over the inherited connx connection. Each
' constructor fills only the fields that one operation reads. A caller builds the instance with
' the matching overload and then calls that method on it. Every database method binds its
' parameters from the instance's own properties and starts with Conectax. All of them except
' Busca_art on success end with Dconx. Results come back as a Boolean flag, a data reader or an
' integer id, and most methods also show a message box for success or error.
Imports MySql.Data.MySqlClient

Public Class Darticulos
    Inherits Conect
    Private a_ida As Integer
    Private a_art, a_des As String
    ''' <summary>
    ''' Bound to the prov column.
    ''' </summary>
    Private a_pro As Integer
    ''' <summary>
    ''' Pack quantity, bound to the can_pack column next to a_cosp's costo_p.
    ''' </summary>
    Private a_cp As Integer
    Private a_fam As Integer
    Private a_cos As Double 'costo
    Private a_cosp As Double 'costo pack
    ''' <summary>
    ''' Bound to margen; kept as Integer while cost and price are Double.
    ''' </summary>
    Private a_mar As Integer
    Private a_pvp As Double
    ''' <summary>
    ''' Absolute stock in Insertar_art and Update_art, but a quantity to subtract or add in
    ''' Update_artstkmen and Update_artstkmas.
    ''' </summary>
    Private a_stk As Double
    ''' <summary>
    ''' a_min, a_ini and a_avi are bound to the minimo, ideal and aviso columns respectively.
    ''' </summary>
    Private a_min As Integer
    Private a_ini As Integer
    Private a_avi As Integer
    ''' <summary>
    ''' Read only by Busca_art, as the code to search for; the other methods match on a_art instead.
    ''' </summary>
    Private a_codbus As String
    ''' <summary>
    ''' Full constructor for Insertar_art and Update_art, which bind all thirteen of these values.
    ''' cosp comes before cp, matching costo_p before can_pack, but fam comes last here although it
    ''' is the second column in the statements.
    ''' </summary>
    Public Sub New(art As String, des As String, pro As Integer, cosp As Double, cp As Integer, cos As Double, mar As Integer, PVP As Double, stk As Double, min As Integer, ini As Integer, avi As Integer, fam As Integer)
        Me.a_art = art
        Me.a_des = des
        Me.a_pro = pro
        Me.a_cp = cp
        Me.a_fam = fam
        Me.a_cosp = cosp
        Me.a_cos = cos
        Me.a_mar = mar
        Me.a_pvp = PVP
        Me.a_stk = stk
        Me.a_min = min
        Me.a_ini = ini
        Me.a_avi = avi
    End Sub
    ''' <summary>
    ''' Sets the five values that Insertar_promo and Update_promo read: code, description, cost,
    ''' margin and sale price.
    ''' </summary>
    Public Sub New(art As String, des As String, cos As Double, mar As Integer, PVP As Double)
        Me.a_art = art
        Me.a_des = des
        Me.a_cos = cos
        Me.a_mar = mar
        Me.a_pvp = PVP
    End Sub
    ''' <summary>
    ''' Sets exactly the six values that Update_artstkmas writes. Stock here is a quantity to add.
    ''' </summary>
    Public Sub New(art As String, cosp As Double, cp As Integer, cos As Double, PVP As Double, stk As Double) 'update STOCK
        Me.a_art = art
        Me.a_cosp = cosp
        Me.a_cp = cp
        Me.a_cos = cos
        Me.a_pvp = PVP
        Me.a_stk = stk
    End Sub
    ''' <summary>
    ''' Sets the only two values Update_artstkmen reads; stk is the quantity taken off the stored
    ''' stock.
    ''' </summary>
    Public Sub New(art As String, stk As Double) 'Update stk
        Me.a_art = art
        Me.a_stk = stk
    End Sub
    ''' <summary>
    ''' The value is the article code matched by Busca_art as a parameter.
    ''' </summary>
    Public Sub New(codigo As String) 'buscar por codigo
        Me.a_codbus = codigo
    End Sub
    ''' <summary>
    ''' Leaves numbers at 0 and strings at Nothing; idp_promo works with this because it takes its
    ''' code as an argument rather than from the fields.
    ''' </summary>
    Public Sub New() 'constructor por defecto
    End Sub
    'Declaración de propiedades
    Public Property Artarticulos() As String
        Get
            Return Me.a_art
        End Get
        Set(ByVal value As String)
            Me.a_art = value
        End Set
    End Property
    Public Property Desarticulos() As String
        Get
            Return Me.a_des
        End Get
        Set(ByVal value As String)
            Me.a_des = value
        End Set
    End Property
    Public Property Codbusarticulos() As String
        Get
            Return Me.a_codbus
        End Get
        Set(ByVal value As String)
            Me.a_codbus = value
        End Set
    End Property
    Public Property Proarticulos() As Integer
        Get
            Return Me.a_pro
        End Get
        Set(ByVal value As Integer)
            Me.a_pro = value
        End Set
    End Property
    Public Property Idaarticulos() As Integer
        Get
            Return Me.a_ida
        End Get
        Set(ByVal value As Integer)
            Me.a_ida = value
        End Set
    End Property
    Public Property Famarticulos() As Integer
        Get
            Return Me.a_fam
        End Get
        Set(ByVal value As Integer)
            Me.a_fam = value
        End Set
    End Property
    Public Property Mararticulos() As Integer
        Get
            Return Me.a_mar
        End Get
        Set(ByVal value As Integer)
            Me.a_mar = value
        End Set
    End Property
    Public Property Stkarticulos() As Double
        Get
            Return Me.a_stk
        End Get
        Set(ByVal value As Double)
            Me.a_stk = value
        End Set
    End Property
    Public Property Minarticulos() As Integer
        Get
            Return Me.a_min
        End Get
        Set(ByVal value As Integer)
            Me.a_min = value
        End Set
    End Property
    Public Property Iniarticulos() As Integer
        Get
            Return Me.a_ini
        End Get
        Set(ByVal value As Integer)
            Me.a_ini = value
        End Set
    End Property
    Public Property Cparticulos() As Integer
        Get
            Return Me.a_cp
        End Get
        Set(ByVal value As Integer)
            Me.a_cp = value
        End Set
    End Property
    Public Property Cosarticulos() As Double
        Get
            Return Me.a_cos
        End Get
        Set(ByVal value As Double)
            Me.a_cos = value
        End Set
    End Property
    Public Property Pvparticulos() As Double
        Get
            Return Me.a_pvp
        End Get
        Set(ByVal value As Double)
            Me.a_pvp = value
        End Set
    End Property
    Public Property Cosparticulos() As Double
        Get
            Return Me.a_cosp
        End Get
        Set(ByVal value As Double)
            Me.a_cosp = value
        End Set
    End Property
    Public Property Aviarticulos() As Integer
        Get
            Return Me.a_avi
        End Get
        Set(ByVal value As Integer)
            Me.a_avi = value
        End Set
    End Property
    ' Funcion Insertar_art
    Public Function Insertar_art(dor As Darticulos) As Boolean
        ' Inserts one article with all thirteen columns taken from this instance; id is left out
        ' of the column list, so the table supplies it. An exception shows the error text and
        ' returns False, and Dconx in Finally runs on every path, including after a Return inside
        ' Try.
        Try
            ' Se establece la conexión a la base de datos
            Conectax()
            ' Consulta SQL para insertar el nuevo registro (sin especificar 'id')
            Dim queryx As String = "INSERT INTO articulos (cod, fam, des, prov, costo_p, can_pack, costo, margen, pvp, stock, minimo, ideal, aviso) VALUES (@art, @fam, @des, @pro, @cpac, @canp, @cos, @mar, @PVP, @stk, @min, @ini, @avi)"
            Using cmd As New MySqlCommand(queryx, connx)
                cmd.Parameters.AddWithValue("@art", Artarticulos)
                cmd.Parameters.AddWithValue("@fam", Famarticulos)
                cmd.Parameters.AddWithValue("@des", Desarticulos)
                cmd.Parameters.AddWithValue("@pro", Proarticulos)
                cmd.Parameters.AddWithValue("@cpac", Cosparticulos)
                cmd.Parameters.AddWithValue("@canp", Cparticulos)
                cmd.Parameters.AddWithValue("@cos", Cosarticulos)
                cmd.Parameters.AddWithValue("@mar", Mararticulos)
                cmd.Parameters.AddWithValue("@PVP", Pvparticulos)
                cmd.Parameters.AddWithValue("@stk", Stkarticulos)
                cmd.Parameters.AddWithValue("@min", Minarticulos)
                cmd.Parameters.AddWithValue("@ini", Iniarticulos)
                cmd.Parameters.AddWithValue("@avi", Aviarticulos)

                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                ' An Integer used as an If condition is True for any nonzero count, so one
                ' inserted row shows the confirmation and returns True.
                If rowsAffected Then
                    MsgBox("El Artículo se ha Guardado con EXITO", vbOKOnly)
                    Return True
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Error al guardar el Artículo: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            Dconx()
        End Try
        Insertar_art = True
    End Function
    ' Funcion BUSCAR CODIGO BARRA
    Public Function Busca_art(dor As Darticulos) As MySqlDataReader
        ' Stays Nothing unless ExecuteReader succeeds.
        Dim resultado As MySqlDataReader = Nothing
        Try
            ' A code with no matching row still gives a reader, whose first Read returns False.
            Conectax()

            Dim query As String = "SELECT * FROM articulos WHERE cod=@art"
            Dim cmd As New MySqlCommand(query, connx)
            ' Bound from Codbusarticulos, which the New(codigo) constructor sets. Artarticulos is not
            ' used.
            cmd.Parameters.AddWithValue("@art", Codbusarticulos)
            ' Dconx is not called on this path because the reader still needs the open connection;
            ' closing the reader and the connection is left to the caller.
            resultado = cmd.ExecuteReader()
            Return resultado

        Catch ex As Exception
            MsgBox("Error al buscar artículo: " & ex.Message, MsgBoxStyle.Critical)
            ' On error the connection is closed here, since no reader is handed out to close it
            ' later.
            Dconx()
            Return Nothing
        End Try
    End Function
    ' Funcion Update_art modifica uno solo por campo buscando con cod
    Public Function Update_art(dor As Darticulos) As Boolean
        ' Rewrites every column of the row whose cod equals Artarticulos. Because cod is set to
        ' the same @art it is matched on, the article code itself cannot change through this
        ' method. A code with no row updates nothing, shows no message and reaches the final
        ' False.
        Try
            ' Se establece la conexión a la base de datos
            Conectax()

            ' Consulta SQL para actualizar el artículo existente
            Dim Query As String = "UPDATE articulos SET cod=@art, fam=@fam, des=@des, " &
                              " prov=@pro, " &
                              " costo_p=@cosp, " &
                              " can_pack=@cp, " &
                              " costo=@cos, " &
                              " margen=@mar, " &
                              " pvp=@pvp, " &
                              " stock=@stk, minimo=@sm, " &
                              " ideal=@sin, aviso=@avi WHERE cod=@art"

            ' Parameters are matched by name, so adding @art last does not matter even though it
            ' appears first in the SET list.
            Using cmd As New MySqlCommand(Query, connx)
                'Parámetros
                cmd.Parameters.AddWithValue("@fam", Famarticulos)
                cmd.Parameters.AddWithValue("@des", Desarticulos)
                cmd.Parameters.AddWithValue("@pro", Proarticulos)
                cmd.Parameters.AddWithValue("@cosp", Cosparticulos)
                cmd.Parameters.AddWithValue("@cp", Cparticulos)
                cmd.Parameters.AddWithValue("@cos", Cosarticulos)
                cmd.Parameters.AddWithValue("@mar", Mararticulos)
                cmd.Parameters.AddWithValue("@pvp", Pvparticulos)
                cmd.Parameters.AddWithValue("@stk", Stkarticulos)
                cmd.Parameters.AddWithValue("@sm", Minarticulos)
                cmd.Parameters.AddWithValue("@sin", Iniarticulos)
                cmd.Parameters.AddWithValue("@avi", Aviarticulos)
                cmd.Parameters.AddWithValue("@art", Artarticulos)
                ' Ejecutar la consulta y verificar si se actualizó el registro
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                If rowsAffected Then
                    MsgBox("El Artículo se ha Modificado con EXITO", vbOKOnly)
                    Return True
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Error al modificar el Artículo: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            Dconx()
        End Try
        Update_art = False
    End Function

    ''' <summary>
    ''' Subtracts Stkarticulos from the stored stock of the row matching Artarticulos; for example,
    ''' stock 10 with stk 3 becomes 7. The arithmetic runs in SQL, so it uses the stored value at
    ''' execution time rather than one read earlier. No messages are shown: a missing code gives
    ''' False through the last assignment, and an exception gives False from the Catch.
    ''' </summary>
    Public Function Update_artstkmen(dor As Darticulos) As Boolean
        Try
            ' Estableciendo la conexión a la base de datos
            Conectax()
            Dim Query As String = "UPDATE articulos SET stock=stock-@stk " &
                              "WHERE cod=@art"
            Using cmd As New MySqlCommand(Query, connx)
                'paramentros para la actualizacion
                cmd.Parameters.AddWithValue("@stk", Stkarticulos)
                cmd.Parameters.AddWithValue("@art", Artarticulos)
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                If rowsAffected Then
                    Return True 'MODIFICADO OK
                End If
            End Using
        Catch ex As Exception
            Return False 'ERROR
        Finally
            Dconx()
        End Try
        Update_artstkmen = False
    End Function

    ''' <summary>
    ''' Overwrites the pack cost, pack quantity, unit cost and sale price of the row matching
    ''' Artarticulos and changes its stock in the same single statement, so price and stock cannot
    ''' end up updated separately.
    ''' </summary>
    Public Function Update_artstkmas(dor As Darticulos) As Boolean
        ' Conectax is outside the Try, so if it throws the exception reaches the caller directly
        ' and neither the Catch nor the Dconx in Finally runs.
        Conectax()
        Try
            ' Like Update_artstkmen, but adds: to go from 7 to 19 units, pass 12.
            Dim Query As String = "UPDATE articulos SET " &
                              "costo_p=@cosp, " &
                              " can_pack=@cp, " &
                              " costo=@cos, " &
                              " pvp=@pvp, stock=stock+@stk " &
                              "WHERE cod=@art"
            Using cmd As New MySqlCommand(Query, connx)
                'paramentros para la actualizacion
                cmd.Parameters.AddWithValue("@art", Artarticulos)
                cmd.Parameters.AddWithValue("@cosp", Cosparticulos)
                cmd.Parameters.AddWithValue("@cp", Cparticulos)
                cmd.Parameters.AddWithValue("@cos", Cosarticulos)
                cmd.Parameters.AddWithValue("@pvp", Pvparticulos)
                cmd.Parameters.AddWithValue("@stk", Stkarticulos)

                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                ' A nonzero count means the code matched; zero falls through to the False
                ' assignment below.
                If rowsAffected Then
                    Return True 'MODIFICADO OK
                End If
            End Using
        Catch ex As Exception
            Return False 'ERROR
        Finally
            Dconx()
        End Try
        Update_artstkmas = False
    End Function
    ' Funcion Insertar_promo
    Public Function Insertar_promo(dor As Darticulos) As Boolean
        ' Stores a promo as an ordinary articulos row with the same INSERT text as Insertar_art.
        ' Only cod, des, costo, margen and pvp come from the instance; family, supplier, pack
        ' fields, stock, minimum, ideal and alert are written as literal 0.
        Try
            Conectax()
            Dim query As String = "INSERT INTO articulos (cod, fam, des, prov, costo_p, can_pack, costo, margen, pvp, stock, minimo, ideal, aviso) VALUES (@art, @fam, @des, @pro, @cpac, @canp, @cos, @mar, @PVP, @stk, @min, @ini, @avi)"
            Using cmd As New MySqlCommand(query, connx)
                ' Parámetros
                cmd.Parameters.AddWithValue("@fam", 0)
                cmd.Parameters.AddWithValue("@des", Desarticulos)
                cmd.Parameters.AddWithValue("@pro", 0)
                cmd.Parameters.AddWithValue("@cpac", 0)
                cmd.Parameters.AddWithValue("@canp", 0)
                cmd.Parameters.AddWithValue("@cos", Cosarticulos)
                cmd.Parameters.AddWithValue("@mar", Mararticulos)
                cmd.Parameters.AddWithValue("@PVP", Pvparticulos)
                cmd.Parameters.AddWithValue("@stk", 0)
                cmd.Parameters.AddWithValue("@min", 0)
                cmd.Parameters.AddWithValue("@ini", 0)
                cmd.Parameters.AddWithValue("@avi", 0)
                cmd.Parameters.AddWithValue("@art", Artarticulos)

                ' Ejecutar la consulta y verificar si se insertó el registro
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                ' Both an exception and a zero count end at the Return False below, after Finally
                ' has run Dconx.
                If rowsAffected > 0 Then
                    MessageBox.Show("La promo se ha guardado con éxito")
                    Return True ' OK
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Error al guardar la promo: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dconx()
        End Try
        Return False ' ERROR
    End Function
    'Funcion Update_promo
    Public Function Update_promo(dor As Darticulos) As Boolean
        ' Changes only des, costo, margen and pvp of the row whose cod equals Artarticulos. @cod
        ' appears in both SET and WHERE, so the code stays the same, and columns such as stock and
        ' prov are left as they were.
        Try
            Conectax()
            Dim Query As String = "UPDATE articulos SET cod=@cod, des=@des, costo=@cos, " &
                                  " margen=@mar,  pvp=@pvp WHERE cod=@cod"
            Using cmd As New MySqlCommand(Query, connx)
                ' Parámetros
                cmd.Parameters.AddWithValue("@des", Desarticulos)
                cmd.Parameters.AddWithValue("@cos", Cosarticulos)
                cmd.Parameters.AddWithValue("@mar", Mararticulos)
                cmd.Parameters.AddWithValue("@pvp", Pvparticulos)
                cmd.Parameters.AddWithValue("@cod", Artarticulos)

                ' Ejecutar la consulta y verificar si se actualizó la promo
                Dim rowsAffected As Integer = cmd.ExecuteNonQuery()
                If rowsAffected Then
                    MsgBox("La promo se ha Modificado con EXITO", vbOKOnly)
                    Return True ' OK
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Promo: " & ex.Message, MsgBoxStyle.Critical)
            Return False ' ERROR
        Finally
            Dconx()
        End Try
        ' Reached when no row matched the code; no message is shown in that case.
        Return False
    End Function
    'Funcion Select: Id de la promo por su código
    Public Function idp_promo(cod As String) As Integer
        ' Kept as text so the checks after Finally can tell whether a row was read; the argument
        ' is trimmed, so " 779 " is searched as "779".
        Dim idPromo As String = ""
        Try
            Conectax()
            Dim Query As String = "SELECT id FROM articulos WHERE cod=@ven"
            Using cmd As New MySqlCommand(Query, connx)
                cmd.Parameters.AddWithValue("@ven", cod.Trim)
                Using Leer As MySqlDataReader = cmd.ExecuteReader()
                    If Leer.Read() Then
                        ' The id value is converted to text on assignment and then back with CInt.
                        ' Returning from inside Try still runs Dconx in Finally, and the enclosing
                        ' Using blocks dispose the reader and command first.
                        idPromo = Leer("id")
                        Return CInt(idPromo)
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener ID de la Promo: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try
        ' idPromo stays empty when nothing was read or an error occurred.
        If idPromo = "" Then Return 0
        Return CInt(idPromo)
    End Function
End Class
