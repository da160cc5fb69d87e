' Stores and updates customer rows in the MySQL table clientes. The three-value constructor
' prepares a new customer for Insertar_cli, and the four-value one adds the Id that Update_cli
' uses as its key. Both methods read this instance's properties, not their dor argument. Each
' calls Conectax(False) inside Try and runs one parameterized statement. Each shows a message box
' on success or error, closes with Dconx() in Finally and returns the status kept in est.
Imports MySql.Data.MySqlClient

Public Class Dclientes
    Inherits Conect

    Private c_id As Integer
    Private c_nom As String
    Private c_tel As String
    ''' <summary>
    ''' Account value set by New(id, con); neither method here writes it.
    ''' </summary>
    Private c_con As Double
    Private c_hab As Integer
    Private c_sql As String

    Sub New(ByVal nom As String, ByVal tel As String, ByVal hab As Integer) 'Nuevo cliente
        c_nom = nom
        c_tel = tel
        c_hab = hab
    End Sub

    Sub New(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal hab As Integer) ' Datos del cliente para modificación
        c_id = id
        c_nom = nom
        c_tel = tel
        c_hab = hab
    End Sub

    Sub New(ByVal sql As String) 'Instrucción sql
        c_sql = sql
    End Sub

    Sub New(ByVal id As Integer, ByVal con As Double) '// para guardar la cuenta corriente del cliente cuando se hace una nueva venta
        c_id = id
        c_con = con
    End Sub


    '////////////////////////////////////////////////////////////////////////

    Public Property Nomcliente As String
        Get
            Return c_nom
        End Get
        Set(value As String)
            c_nom = value
        End Set
    End Property

    Public Property Telcliente As String
        Get
            Return c_tel
        End Get
        Set(value As String)
            c_tel = value
        End Set
    End Property

    Public Property Sqlcliente As String
        Get
            Return c_sql
        End Get
        Set(value As String)
            c_sql = value
        End Set
    End Property

    Public Property Idcliente As Integer
        Get
            Return c_id
        End Get
        Set(value As Integer)
            c_id = value
        End Set
    End Property

    Public Property Concliente As Double
        Get
            Return c_con
        End Get
        Set(value As Double)
            c_con = value
        End Set
    End Property

    Public Property Habcliente As Integer
        Get
            Return c_hab
        End Get
        Set(value As Integer)
            c_hab = value
        End Set
    End Property

    Public Function Insertar_cli(dor As Dclientes) As Boolean

        Dim est As Boolean = False
        Try
            Conectax(False)
            Dim sql As String
            ' Id is not written here, and the new row's Id isn't read back, so Idcliente stays
            ' unset after an insert.
            sql = "INSERT INTO clientes (nom, tel, hab) VALUES (@nom, @tel, @hab)"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@nom", Me.Nomcliente)
                comando.Parameters.AddWithValue("@tel", Me.Telcliente)
                comando.Parameters.AddWithValue("@hab", Me.Habcliente)
                ' Any nonzero row count counts as success; a zero count leaves est False without a
                ' message.
                If comando.ExecuteNonQuery Then
                    MsgBox("El Cliente se ha Guardado con EXITO", vbApplicationModal)
                    est = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al guardar cliente: " & ex.Message, MsgBoxStyle.Critical)
            est = False
        Finally
            Dconx()
        End Try
        Return est
    End Function

    Public Function Update_cli(ByVal dor As Dclientes) As Boolean            '// modificar datos del cliente
        Dim est As Boolean = False
        Try
            Conectax(False)
            Dim sql As String
            ' Matched by Id, so nom, tel and hab can all change; an Id with no row leaves est
            ' False and shows no message.
            sql = "UPDATE clientes SET nom=@nom, tel=@tel, hab=@hab WHERE Id=@cli"
            Using comando As New MySqlCommand(sql, connx)
                comando.Parameters.AddWithValue("@nom", Me.Nomcliente)
                comando.Parameters.AddWithValue("@tel", Me.Telcliente)
                comando.Parameters.AddWithValue("@hab", Me.Habcliente)
                comando.Parameters.AddWithValue("@cli", Me.Idcliente)
                If comando.ExecuteNonQuery Then
                    MsgBox("El Cliente se ha Modificado con EXITO", vbApplicationModal)
                    est = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al guardar cliente: " & ex.Message, MsgBoxStyle.Critical)
            est = False
        Finally
            Dconx()
        End Try
        Return est
    End Function

End Class
