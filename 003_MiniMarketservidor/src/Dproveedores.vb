Imports System.Data.DataTableExtensions
Imports MySql
Imports MySql.Data.MySqlClient

''' <summary>
''' Supplier record for the proveedores table. The five-argument constructor serves Insertar_prov,
''' and the six-argument one adds the id that Update_prov needs to find the row.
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
    ''' The id stays 0 here, which Insertar_prov never reads.
    ''' </summary>
    Sub New(ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String, ByVal com As String)
        pr_nom = nom
        pr_tel = tel
        pr_con = con
        pr_cel = cel
        pr_com = com
    End Sub

    Sub New(ByVal id As Integer, ByVal nom As String, ByVal tel As String, ByVal con As String, ByVal cel As String, ByVal com As String)
        pr_id = id
        pr_nom = nom
        pr_tel = tel
        pr_con = con
        pr_cel = cel
        pr_com = com
    End Sub

    Public Property Idproveedor() As Integer
        Get
            Return pr_id
        End Get
        Set(ByVal Value As Integer)
            pr_id = Value
        End Set
    End Property

    Public Property Nomproveedor() As String
        Get
            Return pr_nom
        End Get
        Set(ByVal Value As String)
            pr_nom = Value
        End Set
    End Property
    Public Property Telproveedor() As String
        Get
            Return pr_tel
        End Get
        Set(ByVal Value As String)
            pr_tel = Value
        End Set
    End Property

    Public Property Conproveedor() As String
        Get
            Return pr_con
        End Get
        Set(ByVal Value As String)
            pr_con = Value
        End Set
    End Property
    Public Property Celproveedor() As String
        Get
            Return pr_cel
        End Get
        Set(ByVal Value As String)
            pr_cel = Value
        End Set
    End Property

    Public Property Comproveedor() As String
        Get
            Return pr_com
        End Get
        Set(ByVal Value As String)
            pr_com = Value
        End Set
    End Property
    Function Insertar_prov(ByVal dor As Dproveedores) As Boolean
        Dim ok As Boolean = False
        Try
            Conectax()
            ' The column order here (cel before con) differs from the constructor order (con
            ' before cel). Parameters are bound by name, so the order of the AddWithValue calls
            ' below does not matter.
            Dim consu As String = "INSERT INTO proveedores (nom, tel, cel, con, com) VALUES (@nom, @tel, @cel, @con, @com)"
            Using micon As MySqlCommand = New MySqlCommand(consu, connx)
                micon.Parameters.AddWithValue("@nom", Nomproveedor)
                micon.Parameters.AddWithValue("@tel", Telproveedor)
                micon.Parameters.AddWithValue("@cel", Celproveedor)
                micon.Parameters.AddWithValue("@con", Conproveedor)
                micon.Parameters.AddWithValue("@com", Comproveedor)

                ' A nonzero affected-row count converts to True and shows the success message. An
                ' exception shows its text instead and returns False, and Dconx runs in Finally
                ' either way.
                If (micon.ExecuteNonQuery()) Then
                    MsgBox("El Proveedor se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    ok = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al guardar Proveedor: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dconx()
        End Try
        Return ok
    End Function

    Function Update_prov(ByVal dor As Dproveedores) As Boolean
        Dim ok As Boolean = False
        Try
            Conectax()
            ' The row is matched on Id, so an object built with the five-argument constructor
            ' looks for Id 0. All five other columns are overwritten with this object's current
            ' values.
            Dim consu As String = "UPDATE proveedores SET nom=@nom , tel=@tel , cel=@cel , con=@con , com=@com  WHERE Id=@id"
            Using micon As MySqlCommand = New MySqlCommand(consu, connx)
                micon.Parameters.AddWithValue("@nom", Nomproveedor)
                micon.Parameters.AddWithValue("@tel", Telproveedor)
                micon.Parameters.AddWithValue("@cel", Celproveedor)
                micon.Parameters.AddWithValue("@con", Conproveedor)
                micon.Parameters.AddWithValue("@com", Comproveedor)
                micon.Parameters.AddWithValue("@id", Idproveedor)

                ' When no row has this Id, the count is 0: ok stays False and no message appears.
                If (micon.ExecuteNonQuery()) Then
                    MsgBox("El Proveedor se ha Modificado con EXITO", MsgBoxStyle.ApplicationModal)
                    ok = True
                End If
            End Using

        Catch ex As Exception
            MsgBox("Error al modificar Proveedor: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dconx()
        End Try
        Return ok
    End Function

End Class
