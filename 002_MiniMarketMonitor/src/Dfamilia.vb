Imports MySql.Data.MySqlClient
''' <summary>
''' A product family: its name and the totaliza value stored in the familias table.
''' </summary>
Public Class Dfamilia : Inherits Conect
    Private f_id As String         'variable privada
    Private f_fam As String         'variable privada
    Private f_con As Integer         'variable privada
    Private f_sql As String         'sentencia sql

    ''' <summary>
    ''' Use for Insertar_fam; Idfamilia stays 0 and is not sent.
    ''' </summary>
    Public Sub New(fam As String, cont As Integer) 'constructor con parametro

        Me.Famfamilia = fam
        Me.Confamilia = cont

    End Sub

    ''' <summary>
    ''' Use for Update_fam, which needs Idfamilia to find the row.
    ''' </summary>
    Public Sub New(id As Integer, fam As String, cont As Integer) 'constructor con parametro
        Me.Idfamilia = id
        Me.Famfamilia = fam
        Me.Confamilia = cont

    End Sub

    ''' <summary>
    ''' Sets only Sqlfamilia; name, Id and totaliza keep their defaults.
    ''' </summary>
    Public Sub New(sql As String) 'constructor con parametro

        Me.Sqlfamilia = sql
    End Sub

    Public Property Famfamilia() As String 'propiedad publica
        Get
            Return Me.f_fam 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.f_fam = value 'a la variable privada
        End Set

    End Property

    Public Property Sqlfamilia() As String 'propiedad publica
        Get
            Return Me.f_sql 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.f_sql = value 'a la variable privada
        End Set

    End Property

    Public Property Idfamilia() As Integer 'propiedad publica
        Get
            Return Me.f_id 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.f_id = value 'a la variable privada
        End Set

    End Property

    Public Property Confamilia() As Integer 'propiedad publica
        Get
            Return Me.f_con 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.f_con = value 'a la variable privada
        End Set

    End Property

    ''' <summary>
    ''' Adds a family with fam and totaliza; the Id column is not part of the statement. Returns
    ''' True when a row was inserted, False after any error.
    ''' </summary>
    Public Function Insertar_fam(ByVal dor As Dfamilia) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try
            Conectax(False) 'abrir conexion
            Dim sql As String = "INSERT INTO familias (fam, totaliza) VALUES (@fam, @cont)" 'sentencia sql
            Using da_ord As New MySqlCommand(sql, connx) 'declara params
                da_ord.Parameters.AddWithValue("@fam", Me.Famfamilia) 'le asgina el valor a la variable param
                ' Confamilia is the value saved in the totaliza column.
                da_ord.Parameters.AddWithValue("@cont", Me.Confamilia) 'le asgina el valor a la variable param
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("La familia se ha Guardado con EXITO")
                    sw = True 'devuelve el valor True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al guardar la Familia " & ex.Message, MsgBoxStyle.Critical)
            sw = False 'devuelve el valor False
        Finally
            Dconx() 'cierra la conexion
        End Try
        Return sw
    End Function

    ''' <summary>
    ''' Changes the name and totaliza of the family whose Id equals Idfamilia. An Id that matches no
    ''' row returns False without a message.
    ''' </summary>
    Public Function Update_fam(ByVal dor As Dfamilia) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try

            Conectax(False) 'abrir conexion
            Dim sql As String = "UPDATE familias SET fam=@fam, totaliza=@con WHERE Id=@id"
            Using da_ord As New MySqlCommand(sql, connx) 'declara params
                da_ord.Parameters.AddWithValue("@fam", Me.Famfamilia) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@con", Me.Confamilia) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@ID", Me.Idfamilia) 'le asgina el valor a la variable param
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("La familia se ha Modificado con EXITO")
                    sw = True
                End If
            End Using


        Catch ex As Exception
            MsgBox("Error al modificar la Familia: " & ex.Message, MsgBoxStyle.Critical)
            sw = False
        Finally
            Dconx()
        End Try
        Return sw
    End Function

End Class
