Imports MySql.Data.MySqlClient

''' <summary>
''' Holds one ticket's values in its fields and writes them through the inherited connection.
''' Insertar_tic adds a row to tickets, Insertar_pag adds a row to pagos, and Update_tic marks an
''' existing ticket by id. Each method opens with Conectax, closes with Dconx in Finally, and
''' reports the outcome both in a message box and in its Boolean result.
''' </summary>
Public Class Dtickets
    Inherits Conect
    Dim tk_id As Integer
    Dim tk_ven As Integer
    Dim tk_par As Integer
    Dim tk_con As String
    Dim tk_imp As Double
    Dim tk_pag As Integer
    Dim tk_sql As String

    ''' <summary>
    ''' Full constructor for a new ticket. tk_id stays 0 because the insert methods never write an
    ''' id.
    ''' </summary>
    Sub New(ByVal ven As Integer, ByVal par As Integer, ByVal con As String, ByVal imp As Double, ByVal pag As Integer)
        tk_ven = ven
        tk_par = par
        tk_con = con
        tk_imp = imp
        tk_pag = pag
    End Sub
    ''' <summary>
    ''' Same as the full constructor but without par, so tk_par keeps its default 0 and Insertar_tic
    ''' would store 0 in the para column. This matches Insertar_pag, which never reads par.
    ''' </summary>
    Sub New(ByVal ven As Integer, ByVal con As String, ByVal imp As Double, ByVal pag As Integer)
        tk_ven = ven

        tk_con = con
        tk_imp = imp
        tk_pag = pag
    End Sub
    ''' <summary>
    ''' Carries every field, including an id, for a ticket that already exists in the table.
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal ven As Integer, ByVal par As Integer, ByVal con As String, ByVal imp As Double, ByVal pag As Integer)
        tk_id = id
        tk_ven = ven
        tk_par = par
        tk_con = con
        tk_imp = imp
        tk_pag = pag
    End Sub
    ''' <summary>
    ''' Only the id is set. This is all Update_tic reads.
    ''' </summary>
    Sub New(ByVal id As Integer)
        tk_id = id
    End Sub
    ''' <summary>
    ''' Sets only id and pag. Ven, con and imp keep their defaults of 0 or Nothing.
    ''' </summary>
    Sub New(ByVal id As Integer, ByVal pag As Integer)
        tk_id = id
        tk_pag = pag
    End Sub
    Public Property Idticket() As Integer
        Get
            Return tk_id
        End Get
        Set(ByVal value As Integer)
            tk_id = value
        End Set
    End Property
    Public Property Venticket() As Integer
        Get
            Return tk_ven
        End Get
        Set(ByVal value As Integer)
            tk_ven = value
        End Set
    End Property
    Public Property Particket() As Integer
        Get
            Return tk_par
        End Get
        Set(ByVal value As Integer)
            tk_par = value
        End Set
    End Property
    Public Property Conticket() As String
        Get
            Return tk_con
        End Get
        Set(ByVal value As String)
            tk_con = value
        End Set
    End Property
    Public Property Impticket() As Double
        Get
            Return tk_imp
        End Get
        Set(ByVal value As Double)
            tk_imp = value
        End Set
    End Property
    Public Property Pagticket() As Integer
        Get
            Return tk_pag
        End Get
        Set(ByVal value As Integer)
            tk_pag = value
        End Set
    End Property
    Public Property Sqlticket() As String
        Get
            Return tk_sql
        End Get
        Set(ByVal value As String)
            tk_sql = value
        End Set
    End Property

    Public Function Insertar_tic(ByVal dor As Dtickets) As Boolean
        Dim registroExitoso As Boolean = False
        ' The timestamp comes from the local clock at call time and is sent as formatted text.
        ' Both insert methods stamp rows this way.
        Dim fechaActual As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Try
            Conectax(False)
            Dim consulta As String = "INSERT INTO tickets (idv, fecha, para, conc, imp, pag) " &
                         "VALUES (@ven, @fec, @par, @con, @imp, @pag)"
            Using comando As New MySqlCommand(consulta, connx)
                comando.Parameters.AddWithValue("@ven", Venticket)
                comando.Parameters.AddWithValue("@fec", fechaActual)
                comando.Parameters.AddWithValue("@par", Particket)
                comando.Parameters.AddWithValue("@con", Conticket)
                comando.Parameters.AddWithValue("@imp", Impticket)
                ' pag is always inserted as 0, whatever Pagticket holds. Update_tic is the only
                ' method here that changes it, setting it to 1.
                comando.Parameters.AddWithValue("@pag", 0)
                Dim filasAfectadas As Integer = comando.ExecuteNonQuery()
                ' ExecuteNonQuery returns the affected row count. A successful single-row insert
                ' gives 1, so the message and True appear only then.
                If filasAfectadas <> 0 Then
                    MsgBox("El Retiro de Dinero se ha Guardado con EXITO")
                    registroExitoso = True
                End If
            End Using
        Catch ex As Exception
            ' Any exception, including one from Conectax, shows this message and returns False.
            ' Finally still runs Dconx.
            MsgBox("Error al guardar adelanto de dinero: " & ex.Message, MsgBoxStyle.Critical)
            registroExitoso = False
        Finally
            Dconx()
        End Try
        Return registroExitoso
    End Function
    Public Function Insertar_pag(ByVal dor As Dtickets) As Boolean
        Dim registroExitoso As Boolean = False
        Dim fechaActual As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")
        Try
            Conectax(False)
            ' Unlike Insertar_tic, Pagticket is written here, as fp, and Particket is not written
            ' at all.
            Dim consulta As String = "INSERT INTO pagos (idv, fecha, con, tot, fp) " &
                         "VALUES (@ven, @fec, @con, @imp, @fp)"
            Using comando As New MySqlCommand(consulta, connx)
                comando.Parameters.AddWithValue("@ven", Venticket)
                comando.Parameters.AddWithValue("@fec", fechaActual)
                comando.Parameters.AddWithValue("@con", Conticket)
                comando.Parameters.AddWithValue("@imp", Impticket)
                comando.Parameters.AddWithValue("@fp", Pagticket)
                Dim filasAfectadas As Integer = comando.ExecuteNonQuery()
                If filasAfectadas <> 0 Then
                    MsgBox("El Pago se ha Guardado con EXITO")
                    registroExitoso = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al guardar Pago: " & ex.Message, MsgBoxStyle.Critical)
            registroExitoso = False
        Finally
            Dconx()
        End Try
        Return registroExitoso
    End Function
    Public Function Update_tic(ByVal dor As Dtickets) As Boolean
        Dim resultado As Boolean = False
        Try
            Conectax(False)
            ' Sets pag to 1 for the row whose id equals Idticket, ignoring Pagticket. For example,
            ' Idticket 42 produces "...where id=42".
            Dim consulta As String = "UPDATE tickets SET pag=1 where id=" & Idticket
            Using cmd As New MySqlCommand(consulta, connx)
                Dim registrosAfectados As Integer = cmd.ExecuteNonQuery()
                ' If no ticket has that id, zero rows are affected, so no message appears and
                ' False is returned.
                If registrosAfectados <> 0 Then
                    MsgBox("Los Ticket han cambiado a PAGADOS")
                    resultado = True
                End If
            End Using
        Catch ex As Exception
            MsgBox("Error al modificar marcar como Pagado: " & ex.Message, MsgBoxStyle.Critical)
            resultado = False
        Finally
            Dconx()
        End Try
        Return resultado
    End Function

End Class
