Imports System.Data.DataTableExtensions
Imports MySql
Imports MySql.Data.MySqlClient

''' <summary>
''' Holds one payment (client id, seller id, total and fp code) for pagoscc. The only constructor
''' requires all four, while Idpagos stays 0 and is not inserted.
''' </summary>
Public Class Dpagos
    Inherits Conect
    Private pg_id As Integer
    Private pg_idc As Integer
    Private pg_idv As Integer
    Private pg_fp As Integer
    Private pg_tot As Double
    Private pg_sql As String
    Public Property Idpagos() As Integer
        Get
            Return pg_id
        End Get
        Set(ByVal Value As Integer)
            pg_id = Value
        End Set
    End Property

    Public Property Idcpagos() As Integer
        Get
            Return pg_idc
        End Get
        Set(ByVal Value As Integer)
            pg_idc = Value
        End Set
    End Property

    Public Property Idvpagos() As Integer
        Get
            Return pg_idv
        End Get
        Set(ByVal Value As Integer)
            pg_idv = Value
        End Set
    End Property
    Public Property Fppagos() As Integer
        Get
            Return pg_fp
        End Get
        Set(ByVal Value As Integer)
            pg_fp = Value
        End Set
    End Property
    Public Property Totpagos() As Double
        Get
            Return pg_tot
        End Get
        Set(ByVal Value As Double)
            pg_tot = Value
        End Set
    End Property

    Sub New(ByVal idc As Integer, idv As Integer, ByVal tot As Double, ByVal fp As Integer)
        pg_idc = idc
        pg_idv = idv
        pg_tot = tot
        pg_fp = fp
    End Sub

    Function Insertar_pag(ByVal dor As Dpagos) As Boolean
        Dim ok As Boolean = False
        ' The fecha is the call time formatted as year-month-day hour:minute:second in 24-hour
        ' form, not a value carried by the object.
        Dim diaH As String = System.DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Try
            Conectax()
            Dim consu As String = "INSERT INTO pagoscc (idc, idv, fecha, tot, fp) VALUES (@idc, @idv, @fec, @tot, @fp)"
            Using micon As MySqlCommand = New MySqlCommand(consu, connx)
                micon.Parameters.AddWithValue("@idc", (Idcpagos))
                micon.Parameters.AddWithValue("@idv", (Idvpagos))
                micon.Parameters.AddWithValue("@fec", (diaH))
                ' Every value comes from this instance's properties, so what is written is what
                ' the constructor or later setters left there.
                micon.Parameters.AddWithValue("@tot", Totpagos)
                micon.Parameters.AddWithValue("@fp", Fppagos)
                ' A nonzero row count converts to True. A caught error shows its message and
                ' returns False, and Finally still calls Dconx.
                If (micon.ExecuteNonQuery()) Then ok = True
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar sus Datos: " & ex.Message, MsgBoxStyle.Critical)
            ok = False
        Finally
            Dconx()
        End Try
        Return ok
    End Function
End Class
