Imports MySql.Data.MySqlClient
''' <summary>
''' Business details, the three display texts and the ARCA settings, each kept in row Id=1 of its
''' table (datos or afip).
''' </summary>
Public Class Ddatos : Inherits Conect
    Private d_nom As String
    Private d_dir As String
    Private d_ciu As String
    Private d_cat As String
    Private d_ema As String
    Private d_pv As String      'solo cifrad
    Private d_tc As String      'solo cifrad
    Private d_con As String
    Private d_t1 As String
    Private d_t2 As String
    Private d_t3 As String

    Private d_sql As String


    Public Sub New(nom As String, Dir As String, ciu As String, cat As String, ema As String) 'constructor con parametro
        Me.Nomdatos = nom
        Me.Dirdatos = Dir
        Me.Ciudatos = ciu
        Me.Catdatos = cat
        Me.Emadatos = ema
    End Sub
    ''' <summary>
    ''' The ARCA values reuse the business-detail properties: cer goes into Nomdatos, pas into
    ''' Dirdatos, ser into Ciudatos and cui into Catdatos, and Update_arca reads them back from
    ''' there.
    ''' </summary>
    Public Sub New(cer As String, pas As String, ser As String, cui As String, pv As Integer, tc As Integer, con As Integer) 'constructor con parametro
        Me.Nomdatos = cer
        Me.Dirdatos = pas
        Me.Ciudatos = ser
        Me.Catdatos = cui
        ' These three are kept as text in String fields; Pvdatos, Tcdatos and Condatos convert
        ' them to and from Integer on each access.
        Me.d_pv = pv
        Me.d_tc = tc
        Me.d_con = con
    End Sub
    ''' <summary>
    ''' Fills only the three texts, which is all Update_tex writes.
    ''' </summary>
    Public Sub New(txt1 As String, txt2 As String, txt3 As String) 'constructor con parametro
        Me.d_t1 = txt1
        Me.d_t2 = txt2
        Me.d_t3 = txt3
    End Sub


    Public Sub New() 'constructor sin parametros
    End Sub

    Public Property Nomdatos() As String 'propiedad publica
        Get
            Return Me.d_nom 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_nom = value 'a la variable privada
        End Set

    End Property
    Public Property Dirdatos() As String 'propiedad publica
        Get
            Return Me.d_dir 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_dir = value 'a la variable privada
        End Set

    End Property
    Public Property Ciudatos() As String 'propiedad publica
        Get
            Return Me.d_ciu 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_ciu = value 'a la variable privada
        End Set

    End Property
    Public Property Catdatos() As String 'propiedad publica
        Get
            Return Me.d_cat 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_cat = value 'a la variable privada
        End Set

    End Property
    Public Property Emadatos() As String 'propiedad publica
        Get
            Return Me.d_ema 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_ema = value 'a la variable privada
        End Set

    End Property
    Public Property Pvdatos() As Integer 'propiedad publica
        Get
            Return Me.d_pv 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.d_pv = value 'a la variable privada
        End Set

    End Property
    Public Property Tcdatos() As Integer 'propiedad publica
        Get
            Return Me.d_tc 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.d_tc = value 'a la variable privada
        End Set

    End Property
    Public Property Condatos() As Integer 'propiedad publica
        Get
            Return Me.d_con 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.d_con = value 'a la variable privada
        End Set

    End Property
    Public Property T1datos() As String 'propiedad publica
        Get
            Return Me.d_t1 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_t1 = value 'a la variable privada
        End Set

    End Property
    Public Property T2datos() As String 'propiedad publica
        Get
            Return Me.d_t2 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_t2 = value 'a la variable privada
        End Set

    End Property
    Public Property T3datos() As String 'propiedad publica
        Get
            Return Me.d_t3 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.d_t3 = value 'a la variable privada
        End Set

    End Property

    ''' <summary>
    ''' Uses the connx pair (Conectax to open, Dconx to close), while the afip methods use conn with
    ''' Conecta and Dcon; each method must close the same connection it opened.
    ''' </summary>
    Public Function Update_dat(ByVal dor As Ddatos) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try

            Conectax(False) 'abrir conexion
            Dim sql As String = "UPDATE datos SET nom=@nom, dir=@dir, ciu=@ciu, cat=@cat, ema=@ema WHERE Id=1"
            Using da_ord As New MySqlCommand(sql, connx) 'declara params
                da_ord.Parameters.AddWithValue("@nom", Me.Nomdatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@dir", Me.Dirdatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@ciu", Me.Ciudatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@cat", Me.Catdatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@ema", Me.Emadatos) 'le asgina el valor a la variable param
                ' A zero row count counts as False, so a missing row 1 returns False with no
                ' message.
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("Los Datos se han Modificado con EXITO")
                    sw = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar sus Datos: " & ex.Message, MsgBoxStyle.Critical)
            sw = False
        Finally
            Dconx()
        End Try
        Return sw
    End Function

    ''' <summary>
    ''' Writes only txt1 to txt3; the name, address and other columns of row 1 keep their values.
    ''' </summary>
    Public Function Update_tex(ByVal dor As Ddatos) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try

            Conectax(False) 'abrir conexion
            Dim sql As String = "UPDATE datos SET txt1=@t1, txt2=@t2, txt3=@t3 WHERE Id=1"
            Using da_ord As New MySqlCommand(sql, connx) 'declara params
                da_ord.Parameters.AddWithValue("@t1", Me.T1datos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@t2", Me.T2datos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@t3", Me.T3datos) 'le asgina el valor a la variable param
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("Los Textos se han Modificado con EXITO")
                    sw = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar sus Textos: " & ex.Message, MsgBoxStyle.Critical)
            sw = False
        Finally
            Dconx()
        End Try
        Return sw
    End Function

    ''' <summary>
    ''' Runs the same UPDATE as Update_dat but without a success message, though errors are still
    ''' shown. It inserts nothing, so it returns True only when row Id=1 already exists.
    ''' </summary>
    Public Function new_dat(ByVal dor As Ddatos) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try

            Conectax(False) 'abrir conexion
            Dim sql As String = "UPDATE datos SET nom=@nom, dir=@dir, ciu=@ciu, cat=@cat, ema=@ema WHERE Id=1"
            Using da_ord As New MySqlCommand(sql, connx) 'declara params
                da_ord.Parameters.AddWithValue("@nom", Me.Nomdatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@dir", Me.Dirdatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@ciu", Me.Ciudatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@cat", Me.Catdatos) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@ema", Me.Emadatos) 'le asgina el valor a la variable param
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    sw = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar sus Datos: " & ex.Message, MsgBoxStyle.Critical)
            sw = False
        Finally
            Dconx()
        End Try
        Return sw
    End Function

    ''' <summary>
    ''' The connection is left open for the returned reader; the caller closes the reader and calls
    ''' Dconx. Returns Nothing after an error.
    ''' </summary>
    Public Function Selec_dat(dor As Ddatos) As MySqlDataReader
        Try
            Conectax(False)

            Dim sql As String = "SELECT * FROM datos WHERE Id=1"
            Dim cmd As New MySqlCommand(sql, connx)
            Return cmd.ExecuteReader

        Catch ex As Exception
            MsgBox("Error al obtener datos de la empresa: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Reads row id=1 of afip through conn, so the caller closes with Dcon. The columns hold the
    ''' Funciones.Cifrar output written by Update_arca, not the plain values.
    ''' </summary>
    Public Function Selec_arca(dor As Ddatos) As MySqlDataReader
        Try
            Conecta(False)

            Dim sql As String = "SELECT * FROM afip WHERE id=1"
            Dim cmd As New MySqlCommand(sql, conn)
            Return cmd.ExecuteReader
        Catch ex As Exception
            MsgBox("Error al obtener datos de ARCA: " & ex.Message, MsgBoxStyle.Critical)
            Dcon()
            Return Nothing
        End Try
    End Function

    Public Function Update_arca(ByVal dor As Ddatos) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try

            Conecta(False) 'abrir conexion
            ' Every column, including the three integers, is stored as encrypted text.
            Dim sql As String = "UPDATE afip SET cert=@cer, pass=@pass, ser=@ser, cuit=@cui, pven=@pve, tipocbte=@cte, conc=@con WHERE Id=1"
            Using da_ord As New MySqlCommand(sql, conn) 'declara params
                da_ord.Parameters.AddWithValue("@cer", Funciones.Cifrar(Me.Nomdatos)) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@pass", Funciones.Cifrar(Me.Dirdatos)) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@ser", Funciones.Cifrar(Me.Ciudatos)) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@cui", Funciones.Cifrar(Me.Catdatos)) 'le asgina el valor a la variable param
                ' The integer becomes text before encryption, for example Pvdatos 3 is saved as
                ' Funciones.Cifrar("3").
                da_ord.Parameters.AddWithValue("@pve", Funciones.Cifrar(Me.Pvdatos.ToString)) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@cte", Funciones.Cifrar(Me.Tcdatos.ToString)) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@con", Funciones.Cifrar(Me.Condatos.ToString)) 'le asgina el valor a la variable param
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("Los Datos Afip se han Modificado con EXITO")
                    sw = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar sus Datos: " & ex.Message, MsgBoxStyle.Critical)
            sw = False
        Finally
            Dcon()
        End Try
        Return sw
    End Function

End Class
