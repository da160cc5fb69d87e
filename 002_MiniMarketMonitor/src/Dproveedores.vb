Imports MySql.Data.MySqlClient
''' <summary>
''' Supplier record mapped to the proveedores table. The two constructors differ only in whether the
''' id is set, which matches the insert path and the update path.
''' </summary>
Public Class Dproveedores
    Inherits Conect

    Private pr_id As Integer
    Private pr_nom As String
    Private pr_tel As String
    Private pr_con As String
    Private pr_cel As String
    Private pr_com As String
    Private c_sql As String

    ''' <summary>
    ''' Without an id, pr_id stays 0. This suits Insertar_prov, which does not send the id.
    ''' </summary>
    Public Sub New(ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String, ByVal com As String)
        pr_nom = nom
        pr_tel = tel
        pr_con = con
        pr_cel = cel
        pr_com = com
    End Sub

    ''' <summary>
    ''' Carries the id that Update_prov matches in its WHERE clause, along with the five values it
    ''' overwrites.
    ''' </summary>
    Public Sub New(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String,
                   ByVal com As String)
        pr_id = id
        pr_nom = nom
        pr_tel = tel
        pr_con = con
        pr_cel = cel
        pr_com = com
    End Sub

    Public Property Idproveedor As Integer
        Get
            Return pr_id
        End Get
        Set(value As Integer)
            pr_id = value
        End Set
    End Property

    Public Property Nomproveedor As String
        Get
            Return pr_nom
        End Get
        Set(value As String)
            pr_nom = value
        End Set
    End Property

    Public Property Telproveedor As String
        Get
            Return pr_tel
        End Get
        Set(value As String)
            pr_tel = value
        End Set
    End Property

    Public Property Conproveedor As String
        Get
            Return pr_con
        End Get
        Set(value As String)
            pr_con = value
        End Set
    End Property

    Public Property Celproveedor As String
        Get
            Return pr_cel
        End Get
        Set(value As String)
            pr_cel = value
        End Set
    End Property

    Public Property Comproveedor As String
        Get
            Return pr_com
        End Get
        Set(value As String)
            pr_com = value
        End Set
    End Property

    ''' <summary>
    ''' Inserts one proveedores row. Parameters are bound by name, so the column order nom, tel,
    ''' cel, con, com can differ from the constructor order nom, tel, con, cel, com without values
    ''' landing in the wrong column.
    ''' </summary>
    Public Function Insertar_prov(ByVal dor As Dproveedores) As Boolean
        Dim resp As Boolean = False
        Try
            Conectax(False)
            Dim consult As String = "INSERT INTO proveedores (nom, tel, cel, con, com) VALUES (@nom, @tel, @cel, @con, @com)"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@nom", Nomproveedor)
                comm.Parameters.AddWithValue("@tel", Telproveedor)
                comm.Parameters.AddWithValue("@cel", Celproveedor)
                comm.Parameters.AddWithValue("@con", Conproveedor)
                comm.Parameters.AddWithValue("@com", Comproveedor)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                If rowsAffected <> 0 Then
                    ' The confirmation box is shown here, before True is returned. On an exception
                    ' the error is shown instead and resp stays False.
                    MsgBox("El Proveedor se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al guardar Proveedor: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            ' Runs on both the success path and the error path, so the connection used by the
            ' insert is always handed back through Dconx.
            Dconx()
        End Try

        Return resp
    End Function

    ''' <summary>
    ''' Overwrites nom, tel, cel, con and com on the row whose Id equals Idproveedor. An instance
    ''' built with the five-argument constructor has Idproveedor 0, so unless it is set first, the
    ''' update targets Id 0.
    ''' </summary>
    Public Function Update_prov(ByVal dor As Dproveedores) As Boolean
        Dim resp As Boolean = False
        Try
            Conectax(False)

            Dim consult As String = "UPDATE proveedores SET nom=@nom , tel=@tel , cel=@cel , con=@con , com=@com  WHERE Id=@id"

            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@nom", Nomproveedor)
                comm.Parameters.AddWithValue("@tel", Telproveedor)
                comm.Parameters.AddWithValue("@cel", Celproveedor)
                comm.Parameters.AddWithValue("@con", Conproveedor)
                comm.Parameters.AddWithValue("@com", Comproveedor)
                comm.Parameters.AddWithValue("@id", Idproveedor)

                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                ' rowsAffected 0 means no row matched Idproveedor. In that case no box appears and
                ' False is returned, even though no exception was raised.
                If rowsAffected <> 0 Then
                    MsgBox("El Proveedor se ha Modificado con EXITO", MsgBoxStyle.ApplicationModal)
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar Proveedor: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            Dconx()
        End Try
        Return resp
    End Function

End Class
