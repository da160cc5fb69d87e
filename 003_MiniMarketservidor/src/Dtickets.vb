''' <summary>
''' Stores ticket and payment rows in MySQL and marks tickets as paid. A caller builds an instance
''' with one of the constructors, then calls Insertar_tic, Insertar_pag or Update_tic on it. Each of
''' these methods reads the instance's own properties, opens the inherited connx connection through
''' Conectax and runs one command. It then reports the outcome in a message box and closes through
''' Dconx in Finally. Each returns True only when the command affected at least one row, and False
''' after any exception.
''' </summary>
Public Class Dtickets : Inherits Conect

    Private tk_id As Integer
    Private tk_ven As Integer
    Private tk_par As Integer
    Private tk_con As String
    Private tk_imp As Double
    ''' <summary>
    ''' Used with two meanings: Insertar_pag writes it to the fp column of pagos, while Insertar_tic
    ''' always stores 0 in pag and Update_tic later sets pag to 1.
    ''' </summary>
    Private tk_pag As Integer
    Private tk_sql As String

    Public Sub New(ven As Integer, par As Integer, con As String, imp As Double, pag As Integer)
        tk_ven = ven
        tk_par = par
        tk_con = con
        tk_imp = imp
        tk_pag = pag
    End Sub

    ''' <summary>
    ''' Leaves tk_par at 0, which matches Insertar_pag, whose INSERT has no para column.
    ''' </summary>
    Public Sub New(ven As Integer, con As String, imp As Double, pag As Integer)
        tk_ven = ven
        tk_con = con
        tk_imp = imp
        tk_pag = pag
    End Sub

    Public Sub New(id As Integer, ven As Integer, par As Integer, con As String, imp As Double, pag As Integer)
        tk_id = id
        tk_ven = ven
        tk_par = par
        tk_con = con
        tk_imp = imp
        tk_pag = pag
    End Sub

    ''' <summary>
    ''' Only the id is set, which is all Update_tic reads.
    ''' </summary>
    Public Sub New(id As Integer)
        tk_id = id
    End Sub

    Public Sub New(id As Integer, pag As Integer)
        tk_id = id
        tk_pag = pag
    End Sub

    Public Property Idticket As Integer
        Get
            Return tk_id
        End Get
        Set(value As Integer)
            tk_id = value
        End Set
    End Property

    Public Property Venticket As Integer
        Get
            Return tk_ven
        End Get
        Set(value As Integer)
            tk_ven = value
        End Set
    End Property

    Public Property Particket As Integer
        Get
            Return tk_par
        End Get
        Set(value As Integer)
            tk_par = value
        End Set
    End Property

    Public Property Conticket As String
        Get
            Return tk_con
        End Get
        Set(value As String)
            tk_con = value
        End Set
    End Property

    Public Property Impticket As Double
        Get
            Return tk_imp
        End Get
        Set(value As Double)
            tk_imp = value
        End Set
    End Property

    Public Property Pagticket As Integer
        Get
            Return tk_pag
        End Get
        Set(value As Integer)
            tk_pag = value
        End Set
    End Property

    Public Property Sqlticket As String
        Get
            Return tk_sql
        End Get
        Set(value As String)
            tk_sql = value
        End Set
    End Property

    Public Function Insertar_tic(ByVal dor As Dtickets) As Boolean
        Dim exito As Boolean = False
        ' The timestamp is taken from the local clock as text in 24-hour yyyy-MM-dd HH:mm:ss form,
        ' so 2:05:09 PM is written with the time part 14:05:09.
        Dim Fechareg As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")

        Try
            Conectax()

            Dim sqlp As String = "INSERT INTO tickets (idv, fecha, para, conc, imp, pag) VALUES (@ven, @fec, @par, @con, @imp, @pag)"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sqlp, connx)
                cmdp.Parameters.AddWithValue("@ven", Venticket)
                cmdp.Parameters.AddWithValue("@fec", Fechareg)
                cmdp.Parameters.AddWithValue("@par", Particket)
                cmdp.Parameters.AddWithValue("@con", Conticket)
                cmdp.Parameters.AddWithValue("@imp", Impticket)
                ' New tickets are always stored unpaid with pag 0, regardless of Pagticket;
                ' Update_tic is what flips it to 1.
                cmdp.Parameters.AddWithValue("@pag", 0)
                Dim filas As Integer = cmdp.ExecuteNonQuery()

                ' ExecuteNonQuery returns the affected row count, and a single-row INSERT gives 1,
                ' so only a zero count leaves exito False, without any message.
                If filas <> 0 Then
                    MsgBox("El Retiro de Dinero se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    exito = True
                End If

            End Using

        Catch ex As Exception
            MsgBox("Error al guardar adelanto de dinero: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            ' Runs on success and failure alike, so the connection is closed even after the error
            ' message box.
            Dconx()
        End Try
        Return exito
    End Function

    Public Function Insertar_pag(ByVal dor As Dtickets) As Boolean
        Dim exito As Boolean = False
        Dim Fechareg As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss")

        Try
            Conectax()

            ' Inserts one payment row: the amount goes to tot and Pagticket goes to fp, while
            ' Particket is not part of this row.
            Dim sqlp As String = "INSERT INTO pagos (idv, fecha, con, tot, fp) VALUES (@ven, @fec, @con, @imp, @fp)"

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sqlp, connx)
                cmdp.Parameters.AddWithValue("@ven", Venticket)
                cmdp.Parameters.AddWithValue("@fec", Fechareg)
                cmdp.Parameters.AddWithValue("@con", Conticket)
                cmdp.Parameters.AddWithValue("@imp", Impticket)
                cmdp.Parameters.AddWithValue("@fp", Pagticket)
                Dim filas As Integer = cmdp.ExecuteNonQuery()

                If filas <> 0 Then
                    MsgBox("El Pago se ha Guardado con EXITO", MsgBoxStyle.ApplicationModal)
                    exito = True
                End If

            End Using

        Catch ex As Exception
            MsgBox("Error al guardar Pago: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try
        Return exito
    End Function

    Public Function Update_tic(ByVal dor As Dtickets) As Boolean
        Dim exito As Boolean = False
        Try
            Conectax()

            ' The id is concatenated as an integer, so only that one ticket is set to pag 1; an id
            ' that matches no row returns False without any message.
            Dim sql As String = "UPDATE tickets SET pag=1 where id=" & Idticket

            Using cmdp As New MySql.Data.MySqlClient.MySqlCommand(sql, connx)

                Dim filas As Integer = cmdp.ExecuteNonQuery()

                If filas <> 0 Then
                    MsgBox("Los Ticket han cambiado a PAGADOS", MsgBoxStyle.ApplicationModal)
                    exito = True
                End If

            End Using

        Catch ex As Exception
            MsgBox("Error al modificar marcar como Pagado: " & ex.Message, MsgBoxStyle.Critical)
            exito = False
        Finally
            Dconx()
        End Try

        Return exito
    End Function

End Class
