Imports MySql.Data.MySqlClient
''' <summary>
''' A payment method: its name and the rec value kept in the f_pago table.
''' </summary>
Public Class Df_pago : Inherits Conect
    Private fp_id As Integer
    Private fp_for As String
    Private fp_rec As Double
    Private fp_sql As String

    ''' <summary>
    ''' Full set for Update_fp, which locates the row by Idforma.
    ''' </summary>
    Public Sub New(id As Integer, forma As String, rec As Double) 'constructor con parametro
        Me.Idforma = id
        Me.Forforma = forma
        Me.Recforma = rec
    End Sub
    ''' <summary>
    ''' Use for Insertar_fp; the Id is not part of the insert.
    ''' </summary>
    Public Sub New(forma As String, rec As Double) 'constructor con parametro

        Me.Forforma = forma
        Me.Recforma = rec
    End Sub
    ''' <summary>
    ''' Only the Id, which is all Rec_fp needs.
    ''' </summary>
    Public Sub New(id As Integer) 'constructor con parametro

        Me.Idforma = id

    End Sub


    Public Property Idforma() As Integer 'propiedad publica
        Get
            Return Me.fp_id 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.fp_id = value 'a la variable privada
        End Set

    End Property
    Public Property Forforma() As String 'propiedad publica
        Get
            Return Me.fp_for 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.fp_for = value 'a la variable privada
        End Set

    End Property
    Public Property Sqlforma() As String 'propiedad publica
        Get
            Return Me.fp_sql 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.fp_sql = value 'a la variable privada
        End Set

    End Property
    Public Property Recforma() As Double 'propiedad publica
        Get
            Return Me.fp_rec 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Double) 'propiedad que asigna un valor
            Me.fp_rec = value 'a la variable privada
        End Set

    End Property

    ''' <summary>
    ''' Returns an open reader for the f_pago row with Id equal to Idforma. The connection stays
    ''' open, so the caller closes the reader and calls Dconx; after an error it returns Nothing. An
    ''' unknown Id gives a reader with no rows, not Nothing.
    ''' </summary>
    Public Function Rec_fp(dor As Df_pago) As MySqlDataReader
        Try
            Conectax(False)
            Dim sql As String = "SELECT * FROM f_pago WHERE Id=@ven"
            Dim cmd As New MySqlCommand(sql, connx)
            cmd.Parameters.AddWithValue("@ven", Me.Idforma)
            Return cmd.ExecuteReader

        Catch ex As Exception
            MsgBox("Error al obtener la Forma de pago: " & ex.Message, MsgBoxStyle.Critical)
            Dconx()
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Adds a payment method and returns True when the insert reports a row; any exception shows
    ''' the error and returns False.
    ''' </summary>
    Public Function Insertar_fp(ByVal dor As Df_pago) As Boolean
        Dim sw As Boolean = False 'variable booleana
        Dim fecha As String = Date.Now.ToShortDateString() & " " & Date.Now.ToLongTimeString() 'variable fecha y hora

        Try
            Conectax(False) 'abrir conexion
            Dim sql As String = "INSERT INTO f_pago (forma, rec) VALUES (@forma, @rec)" 'sentencia sql
            Using da_ord As New MySqlCommand(sql, connx) 'declara params
                da_ord.Parameters.AddWithValue("@forma", Me.Forforma) 'le asgina el valor a la variable param
                ' rec is sent as a Double, for example 10.5, not as text.
                da_ord.Parameters.AddWithValue("@rec", Me.Recforma) 'le asgina el valor a la variable param
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("La Forma de PAGO se ha Guardado con EXITO")
                    sw = True 'devuelve el valor True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al guardar la Forma de pago: " & ex.Message, MsgBoxStyle.Critical)
            sw = False 'devuelve el valor False
        Finally
            Dconx() 'cierra la conexion
        End Try
        Return sw
    End Function

    Public Function Update_fp(ByVal dor As Df_pago) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try

            Conectax(False) 'abrir conexion
            Dim sql As String = "UPDATE f_pago SET forma=@for, rec=@rec WHERE Id=@id"
            Using da_ord As New MySqlCommand(sql, connx) 'declara params
                da_ord.Parameters.AddWithValue("@for", Me.Forforma) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@rec", Me.Recforma) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@id", Me.Idforma) 'le asgina el valor a la variable param
                ' Zero rows, when no row has this Id, leaves sw False with no message.
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("La Forma de Pago se ha Guardado con EXITO")
                    sw = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar la Forma de pago: " & ex.Message, MsgBoxStyle.Critical)
            sw = False
        Finally
            Dconx()
        End Try
        Return sw
    End Function

End Class
