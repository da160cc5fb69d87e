' Lists the sales made since the login time in Loginp.fechalog, with their payment form, and
' totals them. Clicking a sale shows its header details and its item lines. The print button sends
' the id of the last clicked sale to TicketPrinter. The click handler and the print button share
' the sale id in idv.
Imports MySql.Data.MySqlClient
Public Class verventas
    ''' <summary>
    ''' Rebuilt on every load from the total column of the sales grid.
    ''' </summary>
    Private totalsum As Double
    Private fpg As Integer
    ''' <summary>
    ''' Set by dgvvent_Click and read by Bimp_Click.
    ''' </summary>
    Private idv As Integer
    Private Sub verventas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = "Ver Ventas desde " & Loginp.fechalog
        ' The print button shows only when printing is on, as in ver_v.
        Bimp.Visible = Loginp.imp <> 0
        Try
            Dim sql0 As String
            ' The login moment is written as yyyy-MM-dd HH:mm:ss, so only sales from that moment
            ' on are listed. The ventas columns come first and the joined forma last, which the
            ' code reads as column 6.
            sql0 = "SELECT ventas.*, f_pago.forma FROM ventas INNER JOIN f_pago ON ventas.idfp = f_pago.id WHERE ventas.fecha >= '" & Loginp.fechalog.ToString("yyyy-MM-dd HH:mm:ss") & "'"
            Dim dt As DataTable = Funciones.selectdt(sql0)

            If dt.Rows.Count > 0 Then
                dgvvent.DataSource = dt
                Dim estilo = New EstiloDatagrid(dgvvent)
                dgvvent.RowsDefaultCellStyle.BackColor = Color.LightBlue
                dgvvent.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                dgvvent.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dgvvent.Columns(0).Width = 80
                dgvvent.Columns(2).Width = 100
                dgvvent.Columns(3).Width = 100
                dgvvent.Columns(5).Width = 100

                dgvvent.Columns(0).HeaderText = "Id"
                dgvvent.Columns(2).HeaderText = "Fecha"
                dgvvent.Columns(3).HeaderText = "Total"
                dgvvent.Columns(6).HeaderText = "Forma de pago"

                ' Column 4 is hidden but its value is still read on click as the payment id.
                dgvvent.Columns(1).Visible = False
                dgvvent.Columns(4).Visible = False
                dgvvent.Columns(5).Visible = False

                dgvvent.Columns(3).DefaultCellStyle.Format = "C2"
            Else
                MessageBox.Show("No Existen Ventas aún.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' Summing runs outside the Try, so a failed or empty query leaves the total at zero. For
        ' example, rows of 10.50 and 4.25 show 14.75 in currency format.
        totalsum = 0

        For Each row As DataGridViewRow In dgvvent.Rows
            ' Cells with no value are skipped, such as those in a blank new row.
            If row.Cells(3).Value IsNot Nothing Then
                totalsum += row.Cells(3).Value
            End If
        Next
        'Total de Venta
        total.Text = totalsum.ToString("C")

    End Sub
    Private Sub dgvvent_Click(sender As Object, e As EventArgs) Handles dgvvent.Click
        ' Clicking the grid with no current row does nothing.
        If dgvvent.CurrentRow Is Nothing Then Exit Sub
        Dim fila = dgvvent.CurrentRow.Index

        Dim totalven As Double = Convert.ToDouble(dgvvent(3, fila).Value)
        idv = dgvvent(0, fila).Value
        ven.Text = Loginp.nombre
        Venta.Text = idv
        Dim fechaVariable As Date = dgvvent(2, fila).Value
        ' Two spaces separate the date from the time.
        Dim FormatoFecha As String = Format(fechaVariable, "dd/MM/yyyy  HH:mm")
        Fecha.Text = FormatoFecha
        totalv.Text = totalven.ToString("C")
        fpg = dgvvent(4, fila).Value

        Dim fp1 As Lf_pago = New Lf_pago
        ' Only the first row's forma is shown. The reader is closed whether or not a row was
        ' found.
        Dim rdf As MySqlDataReader = fp1.Rec_fp(fpg)
        If rdf.Read Then
            fp.Text = rdf.Item("forma")
        End If
        rdf.Close()

        Dim s As String
        ' The item lines are matched to the sale by its id.
        s = "select * from prod where idv=" & idv
        Dim dt As DataTable = Funciones.selectdt(s)
        ' When the sale has no items, Dgvpro is cleared.
        If dt.Rows.Count > 0 Then
            Dgvpro.DataSource = dt
            Dim estilo = New EstiloDatagrid(Dgvpro)

            Dgvpro.RowsDefaultCellStyle.BackColor = Color.LightBlue
            Dgvpro.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Dgvpro.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Only the code, quantity, description, price and amount columns stay visible.
            Dgvpro.Columns(0).Visible = False
            Dgvpro.Columns(1).Visible = False
            Dgvpro.Columns(3).Visible = False
            Dgvpro.Columns(8).Visible = False

            Dgvpro.Columns(2).Width = 100
            Dgvpro.Columns(4).Width = 50
            Dgvpro.Columns(5).Width = 260
            Dgvpro.Columns(6).Width = 80
            Dgvpro.Columns(7).Width = 85

            Dgvpro.Columns(2).HeaderText = "Codigo"
            Dgvpro.Columns(4).HeaderText = "Cant."
            Dgvpro.Columns(5).HeaderText = "Descripción"
            Dgvpro.Columns(6).HeaderText = "Precio"
            Dgvpro.Columns(6).DefaultCellStyle.Format = "C2"
            Dgvpro.Columns(7).HeaderText = "Importe"
            Dgvpro.Columns(7).DefaultCellStyle.Format = "C2"

        Else
            Dgvpro.DataSource = Nothing
            MessageBox.Show("No Existen Ventas aún.")
        End If
    End Sub

    Private Sub Bimp_Click(sender As Object, e As EventArgs) Handles Bimp.Click
        'IMPRIMIR la VENTA
        ' idv is 0 until a sale has been clicked.
        TicketPrinter.ImprimirTicket(idv)
    End Sub
End Class
