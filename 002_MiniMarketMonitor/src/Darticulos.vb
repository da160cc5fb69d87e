' Keeps one article's values in private fields and writes or reads them in the MySQL table
' articulos through parameterized commands. Each constructor fills only the fields one operation
' needs. Each data method reads this instance's properties, not its dor argument, so the caller
' builds the object with the matching constructor and then calls the method on it. Every method
' calls Conectax(False) before using connx and Dconx() afterwards, except that Busca_art calls
' Dconx() only when the query fails. Insertar_art and Update_art write the stock as an absolute
' value, while Update_artstkmen and Update_artstkmas change it relative to what is stored.
Imports System.Windows.Forms
Imports MySql.Data.MySqlClient


Public Class Darticulos
    Inherits Conect

    ''' <summary>
    ''' Database id of the article; no constructor sets it, only Idaarticulos does.
    ''' </summary>
    Private a_ida As Integer
    Private a_art As String
    Private a_des As String
    ''' <summary>
    ''' Supplier code, written to the prov column.
    ''' </summary>
    Private a_pro As Integer
    Private a_cp As Integer '  cantidad de venta en pack
    Private a_fam As Integer
    ''' <summary>
    ''' a_cos is written to the costo column and a_cosp to costo_p; Update_artstkmas overwrites
    ''' both, together with can_pack and pvp.
    ''' </summary>
    Private a_cos As Double
    Private a_cosp As Double
    Private a_mar As Integer '  Margen de ganancia
    Private a_pvp As Double '  Precio de venta al publico
    ''' <summary>
    ''' Its meaning depends on the method: Insertar_art and Update_art store it as the stock,
    ''' Update_artstkmen subtracts it and Update_artstkmas adds it.
    ''' </summary>
    Private a_stk As Double
    ''' <summary>
    ''' a_min, a_ini and a_avi are written to the minimo, ideal and aviso columns.
    ''' </summary>
    Private a_min As Integer
    Private a_ini As Integer
    Private a_avi As Integer
    ''' <summary>
    ''' Busca_art matches this code against cod; it is kept apart from a_art, which the write
    ''' methods use.
    ''' </summary>
    Private a_codbus As String
    '//////////////////////////////////////////////////////////////////////////

    Sub New(ByVal art As String, ByVal des As String, ByVal pro As Integer, ByVal cosp As Double, ByVal cp As Integer, ByVal cos As Double, ByVal mar As Integer, ByVal pvp As Double, ByVal stk As Double, ByVal min As Integer, ByVal ini As Integer, ByVal avi As Integer, ByVal fam As Integer) '// Datos del artículo
        ' Fills every column value except the id and the search code, as Insertar_art and
        ' Update_art need; mind the argument order, where cosp comes before cp and fam comes last.
        a_art = art
        a_des = des
        a_pro = pro
        a_cp = cp
        a_fam = fam
        a_cosp = cosp
        a_cos = cos
        a_mar = mar
        a_pvp = pvp
        a_stk = stk
        a_min = min
        a_ini = ini
        a_avi = avi
    End Sub

    ''' <summary>
    ''' Sets only the five values that Insertar_promo and Update_promo read.
    ''' </summary>
    Sub New(ByVal art As String, ByVal des As String, ByVal cos As Double, ByVal mar As Integer, ByVal pvp As Double) '// Datos promo
        a_art = art
        a_des = des
        a_cos = cos
        a_mar = mar
        a_pvp = pvp

    End Sub

    ''' <summary>
    ''' Cost and stock data for Update_artstkmas. Here stk is a quantity to add to the stock.
    ''' </summary>
    Sub New(ByVal art As String, ByVal cosp As Double, ByVal cp As Integer, ByVal cos As Double, ByVal pvp As Double, ByVal stk As Double) '// Datos de costos y stock
        a_art = art
        a_cosp = cosp
        a_cp = cp
        a_cos = cos
        a_pvp = pvp
        a_stk = stk

    End Sub

    ''' <summary>
    ''' Sets only the code and quantity that Update_artstkmen reads; the quantity is subtracted, so
    ''' 3 means three units taken from stock.
    ''' </summary>
    Sub New(ByVal art As String, ByVal stk As Double) '// Datos de stock
        a_art = art
        a_stk = stk

    End Sub

    Sub New(ByVal codigo As String) 'código a buscar
        a_codbus = codigo
    End Sub

    ''' <summary>
    ''' Empty instance whose values are set through the properties afterwards.
    ''' </summary>
    Sub New()
    End Sub

    Public Property Artarticulos As String '// Codigo de Artículo
        Set(value As String)
            a_art = value
        End Set
        Get
            Return a_art
        End Get
    End Property

    Public Property Desarticulos As String '// Descripcion del articulo
        Set(value As String)
            a_des = value
        End Set
        Get
            Return a_des
        End Get
    End Property

    Public Property Codbusarticulos As String '// Codigo a buscar
        Set(value As String)
            a_codbus = value
        End Set
        Get
            Return a_codbus
        End Get
    End Property

    Public Property Proarticulos As Integer '// Codigo del provedor
        Set(value As Integer)
            a_pro = value
        End Set
        Get
            Return a_pro
        End Get
    End Property

    Public Property Idaarticulos As Integer '// id del articulo
        Set(value As Integer)
            a_ida = value
        End Set
        Get
            Return a_ida
        End Get
    End Property

    Public Property Famarticulos As Integer '// Codigo de familia del articulo
        Set(value As Integer)
            a_fam = value
        End Set
        Get
            Return a_fam
        End Get
    End Property

    Public Property Mararticulos As Integer '// Margen de ganancia del articulo
        Set(value As Integer)
            a_mar = value
        End Set
        Get
            Return a_mar
        End Get
    End Property

    Public Property Stkarticulos As Double '// Existencia de Articulo
        Set(value As Double)
            a_stk = value
        End Set
        Get
            Return a_stk
        End Get
    End Property

    Public Property Minarticulos As Integer
        Set(value As Integer)
            a_min = value
        End Set
        Get
            Return a_min
        End Get
    End Property

    Public Property Iniarticulos As Integer
        Set(value As Integer)
            a_ini = value
        End Set
        Get
            Return a_ini
        End Get
    End Property

    Public Property Cparticulos As Integer
        Set(value As Integer)
            a_cp = value
        End Set
        Get
            Return a_cp
        End Get
    End Property

    Public Property Cosarticulos As Double
        Set(value As Double)
            a_cos = value
        End Set
        Get
            Return a_cos
        End Get
    End Property
    Public Property Pvparticulos As Double
        Set(value As Double)
            a_pvp = value
        End Set
        Get
            Return a_pvp
        End Get
    End Property

    Public Property Cosparticulos As Double
        Set(value As Double)
            a_cosp = value
        End Set
        Get
            Return a_cosp
        End Get
    End Property

    Public Property Aviarticulos As Integer
        Set(value As Integer)
            a_avi = value
        End Set
        Get
            Return a_avi
        End Get
    End Property

    Public Function Insertar_art(ByVal dor As Darticulos) As Boolean

        Try
            ' Called inside Try, so a connection failure is reported by the Catch and the method
            ' returns False.
            Conectax(False)
            Dim sql As String      '  artículo
            ' Thirteen placeholders, one per property; the parameters below bind by name, so their
            ' order need not follow the column list.
            sql = "INSERT INTO articulos (cod, fam, des, prov, costo_p, can_pack, costo, margen, pvp, stock, minimo, ideal, aviso) VALUES (@art, @fam, @des, @pro, @cpac, @canp, @cos, @mar, @PVP, @stk, @min, @ini, @avi)"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@art", Me.Artarticulos)
                comando.Parameters.AddWithValue("@fam", Me.Famarticulos)
                comando.Parameters.AddWithValue("@des", Me.Desarticulos)
                comando.Parameters.AddWithValue("@pro", Me.Proarticulos)
                comando.Parameters.AddWithValue("@cpac", Me.Cosparticulos)
                comando.Parameters.AddWithValue("@canp", Me.Cparticulos)
                comando.Parameters.AddWithValue("@cos", Me.Cosarticulos)
                comando.Parameters.AddWithValue("@mar", Me.Mararticulos)
                comando.Parameters.AddWithValue("@PVP", Me.Pvparticulos)
                comando.Parameters.AddWithValue("@stk", Me.Stkarticulos)
                comando.Parameters.AddWithValue("@min", Me.Minarticulos)
                comando.Parameters.AddWithValue("@ini", Me.Iniarticulos)
                comando.Parameters.AddWithValue("@avi", Me.Aviarticulos)
                ' The affected-row count is converted to Boolean, so any nonzero count takes this
                ' branch and shows the success message.
                If comando.ExecuteNonQuery Then
                    MsgBox("El Artículo se ha Guardado con EXITO", vbApplicationModal)
                    Return True
                End If
            End Using
        Catch ex As Exception
            ' On any error the message is shown and False is returned; Finally still runs Dconx().
            MessageBox.Show("Error al guardar el Artículo: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            Dconx()
        End Try
            Return True
    End Function
    '///////////////////////////////////////////////////////////////////

    Public Function Busca_art(ByVal dor As Darticulos) As MySqlDataReader
        Try
            Conectax(False)
            ' Selects every column of the rows whose cod equals the search code; the caller reads
            ' them from the returned reader.
            Dim sqlco As String = "SELECT * FROM articulos WHERE cod=@art"   ' busca un articulo
            Dim comando As New MySqlCommand(sqlco, connx)
            ' The lookup code comes from Codbusarticulos, which New(codigo) sets.
            comando.Parameters.AddWithValue("@art", Me.Codbusarticulos)
            ' On this path Dconx() is not called, so the connection stays open for the reader; the
            ' caller owns the reader and must close it.
            Return comando.ExecuteReader()
        Catch ex As Exception
            MsgBox("Error al buscar artículo: " & ex.Message, MsgBoxStyle.Critical)
            ' On failure the connection is closed here and Nothing is returned, so callers must
            ' test for Nothing before reading.
            Dconx()
            Return Nothing
        End Try
    End Function

    Public Function Update_art(ByVal dor As Darticulos) As Boolean
        Try
            Conectax(False)
            Dim sql As String        '// Actualizar el artículo
            ' Rows are matched by cod, and cod is set to that same value, so this statement can't
            ' rename an article; the stock column is overwritten with Stkarticulos, not adjusted.
            sql = "UPDATE articulos SET cod=@art, fam=@fam, des=@des,  prov=@pro,  costo_p=@cosp,  can_pack=@cp,  costo=@cos,  margen=@mar,  pvp=@pvp,  stock=@stk, minimo=@sm,  ideal=@sin, aviso=@avi WHERE cod=@art"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@fam", Me.Famarticulos)
                comando.Parameters.AddWithValue("@des", Me.Desarticulos)
                comando.Parameters.AddWithValue("@pro", Me.Proarticulos)
                comando.Parameters.AddWithValue("@cosp", Me.Cosparticulos)
                comando.Parameters.AddWithValue("@cp", Me.Cparticulos)
                comando.Parameters.AddWithValue("@cos", Me.Cosarticulos)
                comando.Parameters.AddWithValue("@mar", Me.Mararticulos)
                comando.Parameters.AddWithValue("@pvp", Me.Pvparticulos)
                comando.Parameters.AddWithValue("@stk", Me.Stkarticulos)
                comando.Parameters.AddWithValue("@sm", Me.Minarticulos)
                comando.Parameters.AddWithValue("@sin", Me.Iniarticulos)
                comando.Parameters.AddWithValue("@avi", Me.Aviarticulos)
                ' @art is added last but serves both the SET and the WHERE, since parameters bind
                ' by name.
                comando.Parameters.AddWithValue("@art", Me.Artarticulos)
                If comando.ExecuteNonQuery Then
                    MsgBox("El Artículo se ha Modificado con EXITO", vbApplicationModal)
                    Return True
                End If
            End Using
        Catch ex As Exception
            MessageBox.Show("Error al modificar el Artículo: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        Finally
            Dconx()
        End Try
            ' Reached when no row has this cod: ExecuteNonQuery returns 0, no message is shown and
            ' the result is False.
            Return False
    End Function

    '////////////////////////////////////////////////////////////////////

    Public Function Update_artstkmen(ByVal dor As Darticulos) As Boolean '// descuenta stock del articulo
        Try
            Conectax(False)
            Dim sql As String        '// Restar la cantidad vendida del stock
            ' The subtraction is done in the database: with a stored stock of 10 and Stkarticulos
            ' 3 the row ends at 7, and two calls subtract twice.
            sql = "UPDATE articulos SET stock=stock-@stk WHERE cod=@art"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@stk", Me.Stkarticulos)
                comando.Parameters.AddWithValue("@art", Me.Artarticulos)
                If comando.ExecuteNonQuery Then
                    Return True
                End If
            End Using

        Catch ex As Exception
            ' Errors are swallowed without a message; the caller only sees False.
            Return False
        Finally
            Dconx()
        End Try
            ' Also False when no row matched the code.
            Return False
    End Function

    ''' <summary>
    ''' Like Update_artstkmen, but adds: passing 12 raises the stock stored now by 12.
    ''' </summary>
    Public Function Update_artstkmas(ByVal dor As Darticulos) As Boolean '// actualiza stock y costos del articulo
        ' Called before Try, so a connection failure is thrown to the caller instead of returning
        ' False, and Finally does not run in that case.
        Conectax(False)
        Try
            Dim sql As String        '//  actualiza el stock de un articulo y sus costos 
            ' Costs, pack quantity and price are replaced with the new values while only the stock
            ' is added to, so a restock also reprices the article.
            sql = "UPDATE articulos SET costo_p=@cosp,  can_pack=@cp,  costo=@cos,  pvp=@pvp, stock=stock+@stk WHERE cod=@art"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@art", Me.Artarticulos)
                comando.Parameters.AddWithValue("@cosp", Me.Cosparticulos)
                comando.Parameters.AddWithValue("@cp", Me.Cparticulos)
                comando.Parameters.AddWithValue("@cos", Me.Cosarticulos)
                comando.Parameters.AddWithValue("@pvp", Me.Pvparticulos)
                comando.Parameters.AddWithValue("@stk", Me.Stkarticulos)
                If comando.ExecuteNonQuery Then
                    Return True
                End If
            End Using
        Catch ex As Exception
            ' Any failure returns False without a message.
            Return False
        Finally
            Dconx()
        End Try
            Return False
    End Function

    Public Function Insertar_promo(ByVal dor As Darticulos) As Boolean
        Try
            Conectax(False)
            ' Same insert as Insertar_art; a promo is stored as an ordinary articulos row.
            Dim sqlart As String = "INSERT INTO articulos (cod, fam, des, prov, costo_p, can_pack, costo, margen, pvp, stock, minimo, ideal, aviso) VALUES (@art, @fam, @des, @pro, @cpac, @canp, @cos, @mar, @PVP, @stk, @min, @ini, @avi)"

            Using comando As New MySqlCommand(sqlart, connx)
                ' Only cod, des, costo, margen and pvp come from the instance; family, supplier,
                ' pack data, stock, minimo, ideal and aviso are written as 0.
                comando.Parameters.AddWithValue("@fam", 0)
                comando.Parameters.AddWithValue("@des", Me.Desarticulos)
                comando.Parameters.AddWithValue("@pro", 0)
                comando.Parameters.AddWithValue("@cpac", 0)
                comando.Parameters.AddWithValue("@canp", 0)
                comando.Parameters.AddWithValue("@cos", Me.Cosarticulos)
                comando.Parameters.AddWithValue("@mar", Me.Mararticulos)
                comando.Parameters.AddWithValue("@PVP", Me.Pvparticulos)
                comando.Parameters.AddWithValue("@stk", 0)
                comando.Parameters.AddWithValue("@min", 0)
                comando.Parameters.AddWithValue("@ini", 0)
                comando.Parameters.AddWithValue("@avi", 0)
                comando.Parameters.AddWithValue("@art", Me.Artarticulos)
                ' Explicit count test: a zero count skips the message and falls through to Return
                ' False.
                If comando.ExecuteNonQuery() > 0 Then
                    MessageBox.Show("La promo se ha guardado con éxito")
                    Return True
                End If
            End Using
        Catch ex As Exception
            ' Shows the error and leaves the Try; the Return False after Finally gives the result.
            MessageBox.Show("Error al guardar la promo: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Finally
            Dconx()
        End Try
        Return False
    End Function


    Public Function Update_promo(ByVal dor As Darticulos) As Boolean
        Try
            Conectax(False)
            Dim sql As String      '// Actualizar promo
            ' @cod serves as both the new code and the row key, so the code stays the same; stock,
            ' family and supplier are left as they are.
            sql = "UPDATE articulos SET cod=@cod, des=@des, costo=@cos,  margen=@mar,  pvp=@pvp WHERE cod=@cod"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@des", Me.Desarticulos)
                comando.Parameters.AddWithValue("@cos", Me.Cosarticulos)
                comando.Parameters.AddWithValue("@mar", Me.Mararticulos)
                comando.Parameters.AddWithValue("@pvp", Me.Pvparticulos)
                comando.Parameters.AddWithValue("@cod", Me.Artarticulos)
                If comando.ExecuteNonQuery Then
                    MsgBox("La promo se ha Modificado con EXITO", vbApplicationModal)
                    Return True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar la Promo: " & ex.Message, MsgBoxStyle.Critical)
            Return False
        Finally
            Dconx()
        End Try
        ' False when no row has this cod.
        Return False
    End Function

    Function idp_promo(ByVal cod As String) As Integer
        ' Kept as text: reader("id") is converted to String here and back to Integer on return,
        ' and "0" becomes the result 0 when nothing is found or the query fails.
        Dim idp As String = "0"

        Try
            Conectax(False)
            Dim sql As String = "SELECT id FROM articulos WHERE cod=@ven" ' Tomar id de la promo
            Using comando As New MySqlCommand(sql, connx)
                ' Trim drops leading and trailing spaces, so a padded code still matches; a
                ' Nothing cod throws inside Try and ends in the Catch with result 0.
                comando.Parameters.AddWithValue("@ven", cod.Trim)
                Using reader As MySqlDataReader = comando.ExecuteReader
                    If reader.Read Then
                        idp = reader("id")
                        ' Returning from inside the Using blocks and the Try still disposes the
                        ' reader and the command and runs Dconx().
                        Return idp
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener ID de la Promo: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try
        Return idp
    End Function

End Class
