Imports MySql.Data.MySqlClient
''' <summary>
''' Holds the database account, password, port and host kept in the config table, which is always
''' read and written at the single row with id 1.
''' </summary>
Public Class Dconfig : Inherits Conect
    Private cg_id As Integer 'variable privada
    Private cg_cue As String 'variable privada
    Private cg_pass As String 'variable privada
    Private cg_por As Integer 'variable privada
    Private cg_hos As String 'variable privada
    Private cg_sql As String 'sentencia sql

    Public Sub New() 'constructor sin parametros
    End Sub

    ''' <summary>
    ''' Sets the four values Update_conf writes; Idconfig stays 0 because both statements target id
    ''' 1 regardless of it.
    ''' </summary>
    Public Sub New(cue As String, pass As String, por As Integer, hos As String) 'constructor con parametro

        Me.Cueconfig = cue  'this
        Me.Passconfig = pass  'this
        Me.Porconfig = por 'this
        Me.Hosconfig = hos 'this

    End Sub

    Public Property Idconfig() As Integer 'propiedad publica
        Get
            Return Me.cg_id 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.cg_id = value 'a la variable privada
        End Set

    End Property

    Public Property Porconfig() As Integer 'propiedad publica
        Get
            Return Me.cg_por 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As Integer) 'propiedad que asigna un valor
            Me.cg_por = value 'a la variable privada
        End Set

    End Property

    Public Property Cueconfig() As String 'propiedad publica
        Get
            Return Me.cg_cue 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.cg_cue = value 'a la variable privada
        End Set

    End Property

    Public Property Passconfig() As String 'propiedad publica
        Get
            Return Me.cg_pass 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.cg_pass = value 'a la variable privada
        End Set

    End Property

    Public Property Hosconfig() As String 'propiedad publica
        Get
            Return Me.cg_hos 'propiedad que retorna la variable privada
        End Get
        Set(ByVal value As String) 'propiedad que asigna un valor
            Me.cg_hos = value 'a la variable privada
        End Set

    End Property

    ''' <summary>
    ''' Writes this instance's four properties into row 1 of config and returns True only when the
    ''' update reports at least one row.
    ''' </summary>
    Public Function Update_conf(ByVal dor As Dconfig) As Boolean
        Dim sw As Boolean = False 'variable booleana

        Try

            Conecta(False) 'abrir conexion
            Dim sql As String = "UPDATE config SET cuenta=@cue, pass=@pass, port=@por, host=@hos WHERE id=1"
            Using da_ord As New MySqlCommand(sql, conn) 'declara params
                da_ord.Parameters.AddWithValue("@cue", Me.Cueconfig) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@pass", Me.Passconfig) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@por", Me.Porconfig) 'le asgina el valor a la variable param
                da_ord.Parameters.AddWithValue("@hos", Me.Hosconfig) 'le asgina el valor a la variable param
                ' The row count converts to Boolean, so zero rows leaves sw False and shows no
                ' message, while an exception shows the error box instead.
                If da_ord.ExecuteNonQuery Then 'ejecuta la sentencia sql
                    MsgBox("La Configuración se ha Guardado con EXITO")
                    sw = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar la Configuración: " & ex.Message, MsgBoxStyle.Critical)
            sw = False
        Finally
            ' Runs on success and failure alike, so the connection is closed before returning.
            Dcon()
        End Try
        Return sw
    End Function

    ''' <summary>
    ''' On success the connection stays open so the returned reader can be read; the caller must
    ''' close the reader and call Dcon. On error it closes and returns Nothing, so check for Nothing
    ''' first.
    ''' </summary>
    Public Function Selec_conf(dor As Dconfig) As MySqlDataReader
        Try
            Conecta(False)

            Dim sql As String = "SELECT * FROM config WHERE id=1"
            Dim cmd As New MySqlCommand(sql, conn)
            Return cmd.ExecuteReader
        Catch ex As Exception
            MsgBox("Error al consultar la Configuración: " & ex.Message, MsgBoxStyle.Critical)
            Dcon()
            Return Nothing
        End Try
    End Function

End Class
