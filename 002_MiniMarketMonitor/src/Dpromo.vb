Imports MySql.Data.MySqlClient
''' <summary>
''' Rows of the promo table tie an idp to an article code (cod) and a quantity (can). The class also
''' reads prices from articulos and deletes rows there.
''' </summary>
Public Class Dpromo
    Inherits Conect

    Private x_id As Integer
    Private x_idp As String
    Private x_can As Integer
    Private x_art As String

    ''' <summary>
    ''' Constructor for inserts. The row id stays 0 because Insertar_propromo does not send it.
    ''' </summary>
    Public Sub New(ByVal idp As String, ByVal cod As String, ByVal can As Integer)
        x_idp = idp
        x_art = cod
        x_can = can
    End Sub

    ''' <summary>
    ''' Constructor for updates. It also carries the row id that Update_propromo matches on.
    ''' </summary>
    Public Sub New(ByVal id As Integer, ByVal idp As String, ByVal cod As String, ByVal can As Integer)
        x_id = id
        x_idp = idp
        x_art = cod
        x_can = can
    End Sub

    ''' <summary>
    ''' Sets only idp, which is all that Delete_propromo and Del_promo read.
    ''' </summary>
    Public Sub New(ByVal idp As String)
        x_idp = idp
    End Sub

    Public Sub New(ByVal id As Integer)
        x_id = id
    End Sub

    Public Sub New()
    End Sub

    Public Property IdValor As Integer
        Get
            Return x_id
        End Get
        Set(value As Integer)
            x_id = value
        End Set
    End Property

    Public Property CanValor As Integer
        Get
            Return x_can
        End Get
        Set(value As Integer)
            x_can = value
        End Set
    End Property

    Public Property IdpValor As String
        Get
            Return x_idp
        End Get
        Set(value As String)
            x_idp = value
        End Set
    End Property

    Public Property ArtValor As String
        Get
            Return x_art
        End Get
        Set(value As String)
            x_art = value
        End Set
    End Property

    ''' <summary>
    ''' Failures are not shown in a message box here. The error is rethrown as a new Exception
    ''' carrying the original message text, and Dconx has already run in the Finally.
    ''' </summary>
    Public Function Insertar_propromo(ByVal dor As Dpromo) As Boolean
        Dim resp As Boolean

        Try
            Conectax(False)
            Dim consult As String = "INSERT INTO promo (idp, cod, can) VALUES (@idp, @cod, @can)"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@idp", IdpValor)
                comm.Parameters.AddWithValue("@cod", ArtValor)
                comm.Parameters.AddWithValue("@can", CanValor)
                ' True when at least one row was inserted.
                resp = comm.ExecuteNonQuery() > 0
            End Using
        Catch ex As Exception
            Throw New Exception("Error al insertar promoción: " & ex.Message)
        Finally
            Dconx()
        End Try

        Return resp
    End Function

    ''' <summary>
    ''' Updates the promo row whose id equals IdValor. There is no Catch, so database exceptions
    ''' reach the caller while the Finally still calls Dconx. It returns False when no row has that
    ''' id.
    ''' </summary>
    Public Function Update_propromo(ByVal dor As Dpromo) As Boolean
        Conectax(False)
        Try
            Dim consult As String = "UPDATE promo SET idp=@idp, cod=@cod, can=@can WHERE id=@id"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@id", IdValor)
                comm.Parameters.AddWithValue("@idp", IdpValor)
                comm.Parameters.AddWithValue("@cod", ArtValor)
                comm.Parameters.AddWithValue("@can", CanValor)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                If rowsAffected > 0 Then
                    ' Returning from inside the Using and the Try still disposes the command and
                    ' runs Dconx.
                    Return True
                End If
            End Using
        Finally
            Dconx()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Deletes by idp rather than by id, so one call removes every promo row that shares IdpValor.
    ''' Example: three rows with the same idp give rowsAffected 3 and True.
    ''' </summary>
    Public Function Delete_propromo(ByVal dor As Dpromo) As Boolean
        Conectax(False)
        Try
            Dim consult As String = "DELETE FROM promo WHERE idp = @id"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@id", IdpValor)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                If rowsAffected > 0 Then
                    Return True
                End If
            End Using
        Finally
            Dconx()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Deletes from articulos where cod equals IdpValor and shows a confirmation box. If no row
    ''' matches, it returns False with no message. Exceptions propagate after Dconx.
    ''' </summary>
    Public Function Del_promo(ByVal dor As Dpromo) As Boolean
        Conectax(False)
        Try
            Dim consult As String = "DELETE FROM articulos WHERE cod = @cod"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@cod", IdpValor)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                If rowsAffected > 0 Then
                    MessageBox.Show("La promo se ha Eliminado con éxito")
                    Return True
                End If
            End Using
        Finally
            Dconx()
        End Try
        Return False
    End Function

    ''' <summary>
    ''' Returns articulos.pvp for the code cod. It returns 0 when the code is absent, when pvp is
    ''' NULL, or after a failed query, which also shows a message.
    ''' </summary>
    Function precio_art(cod As Object) As Double
        Dim pre As Double = 0
        Conectax(False)
        Try
            Dim consult As String = "SELECT * From articulos Where cod=@idp"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@idp", cod)
                Using dropr As MySqlDataReader = comm.ExecuteReader()
                    ' Only the first row read is used, so if several articulos rows share cod, the
                    ' price comes from whichever row the server returns first.
                    If dropr.Read AndAlso Not IsDBNull(dropr("pvp")) Then
                        pre = Convert.ToDouble(dropr("pvp"))
                    End If
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al obtener precio: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try
        Return pre
    End Function
End Class
