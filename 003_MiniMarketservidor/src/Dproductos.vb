Imports System.Data.DataTableExtensions
Imports MySql
Imports MySql.Data.MySqlClient

''' <summary>
''' One item line for the prod table, keyed by seller id idv. Insertar_pro writes this instance's
''' values, and prod_ticket reads back all rows for a seller.
''' </summary>
Public Class Dproductos
    Inherits Conect
    Private p_idv As Integer
    Private p_idc As Integer
    Private p_art As String
    Private p_can As Integer
    Private p_des As String
    Private p_pre As Double
    Private p_imp As Double
    Private p_fam As Integer
    Private p_sql As String

    ''' <summary>
    ''' Full form: besides the five shared values it sets imp and idf, which Insertar_pro writes to
    ''' the imp and idf columns.
    ''' </summary>
    Sub New(ByVal idv As Integer, ByVal art As String, ByVal can As Integer, ByVal des As String, ByVal pre As Double, ByVal imp As Double, ByVal idf As Integer)
        p_idv = idv
        p_art = art
        p_can = can
        p_des = des
        p_pre = pre
        p_imp = imp
        p_fam = idf
    End Sub
    ''' <summary>
    ''' Leaves p_imp and p_fam at 0, so an Insertar_pro from this form stores 0 in imp and idf
    ''' unless Impprod and Idfprod are set first.
    ''' </summary>
    Sub New(ByVal idv As Integer, ByVal art As String, ByVal can As Integer, ByVal des As String, ByVal pre As Double)
        p_idv = idv
        p_art = art
        p_can = can
        p_des = des
        p_pre = pre
    End Sub
    Sub New(ByVal idc As Integer)
        p_idc = idc
    End Sub

    Sub New()
    End Sub

    Public Property Idvprod() As Integer
        Get
            Return p_idv
        End Get
        Set(ByVal Value As Integer)
            p_idv = Value
        End Set
    End Property
    Public Property Idfprod() As Integer
        Get
            Return p_fam
        End Get
        Set(ByVal Value As Integer)
            p_fam = Value
        End Set
    End Property
    Public Property Idcprod() As Integer
        Get
            Return p_idc
        End Get
        Set(ByVal Value As Integer)
            p_idc = Value
        End Set
    End Property
    Public Property Canprod() As Integer
        Get
            Return p_can
        End Get
        Set(ByVal Value As Integer)
            p_can = Value
        End Set
    End Property
    Public Property Preprod() As Double
        Get
            Return p_pre
        End Get
        Set(ByVal Value As Double)
            p_pre = Value
        End Set
    End Property
    Public Property Impprod() As Double
        Get
            Return p_imp
        End Get
        Set(ByVal Value As Double)
            p_imp = Value
        End Set
    End Property
    Public Property Artprod() As String
        Get
            Return p_art
        End Get
        Set(ByVal Value As String)
            p_art = Value
        End Set
    End Property
    Public Property Desprod() As String
        Get
            Return p_des
        End Get
        Set(ByVal Value As String)
            p_des = Value
        End Set
    End Property
    Public Property Sqlprod() As String
        Get
            Return p_sql
        End Get
        Set(ByVal Value As String)
            p_sql = Value
        End Set
    End Property

    Function Insertar_pro(ByVal dor As Dproductos) As Boolean
        Dim ok As Boolean = False
        ' Insert time is generated here as year-month-day hour:minute:second, not taken from the
        ' object.
        Dim diaH As String = System.DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")

        Try
            Conectax()
            Dim consu As String = "INSERT INTO prod (idv, cod, fecha, cant, des, pre, imp, idf) VALUES (@idv, @arti, @fecha, @can, @des, @pre, @imp, @fam)"
            Using micon As MySqlCommand = New MySqlCommand(consu, connx)
                micon.Parameters.AddWithValue("@idv", Idvprod)
                ' Parameter names differ from the columns (Artprod goes to cod, Idfprod to idf),
                ' and values are bound by name. A change to the VALUES list needs the matching
                ' binding renamed.
                micon.Parameters.AddWithValue("@arti", Artprod)
                micon.Parameters.AddWithValue("@fecha", diaH)
                micon.Parameters.AddWithValue("@can", Canprod)
                micon.Parameters.AddWithValue("@des", Desprod)
                micon.Parameters.AddWithValue("@pre", Preprod)
                micon.Parameters.AddWithValue("@imp", Impprod)
                micon.Parameters.AddWithValue("@fam", Idfprod)
                ' A nonzero affected-row count converts to True; on error the message is shown, ok
                ' is False, and Dconx still runs.
                If (micon.ExecuteNonQuery()) Then ok = True

            End Using

        Catch ex As Exception

            MsgBox("Error al Insertar Items: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dconx()
        End Try
        Return ok
    End Function

    Function prod_ticket(ByVal idv As Integer) As DataTable
        Dim proditem As New DataTable
        Try
            Conectax()

            Dim consu As String = "select * from prod where idv=@ven"
            Using micom As MySqlCommand = New MySqlCommand(consu, connx)
                ' Loads every prod row for seller idv. DataTable.Load consumes the whole reader
                ' before the Using closes it.
                micom.Parameters.AddWithValue("@ven", idv)
                Using reader As MySqlDataReader = micom.ExecuteReader()
                    proditem.Load(reader)
                End Using

            End Using
        Catch ex As Exception
            ' After a failure the table is still returned, possibly empty, never Nothing, so
            ' callers can bind it without a null check.
            MsgBox("Error al cargar productos: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try
        Return proditem

    End Function


End Class
