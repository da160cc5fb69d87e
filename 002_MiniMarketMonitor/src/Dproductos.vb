Imports MySql.Data.MySqlClient
''' <summary>
''' Line items of the prod table, keyed by the vendor id idv. It writes rows one at a time and reads
''' all of a vendor's rows back as a DataTable.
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
    ''' Full constructor. It sets every value that Insertar_pro sends, including imp and the family
    ''' id idf.
    ''' </summary>
    Public Sub New(ByVal idv As Integer, ByVal art As String, ByVal can As Integer, ByVal des As String, ByVal pre As Double,
                   ByVal imp As Double, ByVal idf As Integer)
        p_idv = idv
        p_art = art
        p_can = can
        p_des = des
        p_pre = pre
        p_imp = imp
        p_fam = idf
    End Sub

    ''' <summary>
    ''' Leaves p_imp and p_fam at 0, so Insertar_pro on such an instance writes 0 for imp and idf
    ''' unless Impprod and Idfprod are set first.
    ''' </summary>
    Public Sub New(ByVal idv As Integer, ByVal art As String, ByVal can As Integer, ByVal des As String, ByVal pre As Double)
        p_idv = idv
        p_art = art
        p_can = can
        p_des = des
        p_pre = pre
    End Sub


    ''' <summary>
    ''' Sets only p_idc. The other fields keep their defaults: 0 for numbers and Nothing for
    ''' strings.
    ''' </summary>
    Public Sub New(ByVal idc As Integer)
        p_idc = idc
    End Sub

    Public Sub New()
    End Sub

    Public Property Idvprod As Integer
        Get
            Return p_idv
        End Get
        Set(value As Integer)
            p_idv = value
        End Set
    End Property

    Public Property Idfprod As Integer
        Get
            Return p_fam
        End Get
        Set(value As Integer)
            p_fam = value
        End Set
    End Property

    Public Property Idcprod As Integer
        Get
            Return p_idc
        End Get
        Set(value As Integer)
            p_idc = value
        End Set
    End Property

    Public Property Canprod As Integer
        Get
            Return p_can
        End Get
        Set(value As Integer)
            p_can = value
        End Set
    End Property

    Public Property Preprod As Double
        Get
            Return p_pre
        End Get
        Set(value As Double)
            p_pre = value
        End Set
    End Property

    Public Property Impprod As Double
        Get
            Return p_imp
        End Get
        Set(value As Double)
            p_imp = value
        End Set
    End Property

    Public Property Artprod As String
        Get
            Return p_art
        End Get
        Set(value As String)
            p_art = value
        End Set
    End Property

    Public Property Desprod As String
        Get
            Return p_des
        End Get
        Set(value As String)
            p_des = value
        End Set
    End Property

    Public Property Sqlprod As String
        Get
            Return p_sql
        End Get
        Set(value As String)
            p_sql = value
        End Set
    End Property

    ''' <summary>
    ''' Inserts one prod row from this instance's properties, mapping Artprod to column cod and
    ''' Idfprod to column idf. The row is stamped with the client's current time as a whole-second
    ''' string.
    ''' </summary>
    Public Function Insertar_pro(ByVal dor As Dproductos) As Boolean
        Dim resp As Boolean = False
        Dim dia As String
        dia = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Try
            Conectax(False)
            Dim consult As String = "INSERT INTO prod (idv, cod, fecha, cant, des, pre, imp, idf) VALUES " _
                                    & "(@idv, @arti, @fecha, @can, @des, @pre, @imp, @fam)"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@idv", Idvprod)
                comm.Parameters.AddWithValue("@arti", Artprod)
                comm.Parameters.AddWithValue("@fecha", dia)
                comm.Parameters.AddWithValue("@can", Canprod)
                comm.Parameters.AddWithValue("@des", Desprod)
                comm.Parameters.AddWithValue("@pre", Preprod)
                comm.Parameters.AddWithValue("@imp", Impprod)
                comm.Parameters.AddWithValue("@fam", Idfprod)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                ' True only when the server reports a row written. An exception shows a message
                ' and returns False. Dconx runs in the Finally on both paths.
                If rowsAffected <> 0 Then
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al Insertar Items: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            Dconx()
        End Try
        Return resp
    End Function

    ''' <summary>
    ''' Loads every prod row for vendor idv into a new DataTable. The table is returned even after
    ''' an error, never Nothing, so callers should check Rows.Count rather than test for Nothing.
    ''' </summary>
    Function prod_ticket(ByVal idv As Integer) As DataTable
        Dim dt As New DataTable()
        Try
            Conectax(False)
            Dim consult As String = "select * from prod where idv=@ven"
            Using com As New MySqlCommand(consult, connx)
                com.Parameters.AddWithValue("@ven", idv)
                Using dr As MySqlDataReader = com.ExecuteReader()
                    ' Load reads the reader to its end and builds the columns from the result
                    ' schema, so the column names follow prod as returned by select *.
                    dt.Load(dr)
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Error al cargar productos: " & ex.Message, MsgBoxStyle.Critical)
        Finally
            Dconx()
        End Try
        Return dt
    End Function

End Class
