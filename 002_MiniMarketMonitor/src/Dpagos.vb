Imports MySql.Data.MySqlClient
''' <summary>
''' Holds one payment (client id, vendor id, total and fp code) and writes it as a pagoscc row
''' through connx.
''' </summary>
Public Class Dpagos
    Inherits Conect

    ''' <summary>
    ''' pg_id is exposed through Idpagos but is not part of the INSERT, so setting it does not
    ''' affect the stored row.
    ''' </summary>
    Private pg_id As Integer
    Private pg_idc As Integer
    Private pg_idv As Integer
    Private pg_fp As Integer
    Private pg_tot As Double
    Private pg_sql As String

    ''' <summary>
    ''' Sets every value that Insertar_pag sends. pg_id stays 0.
    ''' </summary>
    Public Sub New(ByVal idc As Integer, ByVal idv As Integer, ByVal tot As Double, ByVal fp As Integer)
        pg_idc = idc
        pg_idv = idv
        pg_tot = tot
        pg_fp = fp
    End Sub

    Public Property Idpagos As Integer
        Get
            Return pg_id
        End Get
        Set(value As Integer)
            pg_id = value
        End Set
    End Property

    Public Property Idcpagos As Integer
        Get
            Return pg_idc
        End Get
        Set(value As Integer)
            pg_idc = value
        End Set
    End Property

    Public Property Idvpagos As Integer
        Get
            Return pg_idv
        End Get
        Set(value As Integer)
            pg_idv = value
        End Set
    End Property

    Public Property Fppagos As Integer
        Get
            Return pg_fp
        End Get
        Set(value As Integer)
            pg_fp = value
        End Set
    End Property

    Public Property Totpagos As Double
        Get
            Return pg_tot
        End Get
        Set(value As Double)
            pg_tot = value
        End Set
    End Property

    Public Function Insertar_pag(ByVal dor As Dpagos) As Boolean
        Dim resp As Boolean = False
        ' fecha is taken from this machine's clock at call time as a yyyy-MM-dd HH:mm:ss string,
        ' so the stored payment time has whole-second precision.
        Dim fecha As String = Date.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Try
            Conectax(False)
            Dim consult As String = "INSERT INTO pagoscc (idc, idv, fecha, tot, fp) VALUES " _
                                    & "(@idc, @idv, @fec, @tot, @fp)"
            Using comm As New MySqlCommand(consult, connx)
                comm.Parameters.AddWithValue("@idc", Idcpagos)
                comm.Parameters.AddWithValue("@idv", Idvpagos)
                comm.Parameters.AddWithValue("@fec", fecha)
                comm.Parameters.AddWithValue("@tot", Totpagos)
                comm.Parameters.AddWithValue("@fp", Fppagos)
                Dim rowsAffected As Integer = comm.ExecuteNonQuery()
                ' True only when the server reports a row written. Errors show a message and
                ' return False, and Dconx runs in every case through the Finally.
                If rowsAffected <> 0 Then
                    resp = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar sus Datos: " & ex.Message, MsgBoxStyle.Critical)
            resp = False
        Finally
            Dconx()
        End Try
        Return resp
    End Function
End Class
