' Lists the sales inside a user-chosen date range with their total, and shows one sale's header
' and product lines when its row is clicked. On load the range defaults to the last 30 days, and
' the print button is shown only when Loginp.imp is nonzero. A search fills dgvvent and the total
' label. A row click stores the sale id in idv, fills the labels and loads its products into
' Dgvpro. Printing passes that stored idv, so it prints the last clicked sale, or id 0 if no row
' was clicked yet.
Imports System.Data.OleDb
Imports MySql.Data.MySqlClient

Public Class ver_v
    Dim idc As Integer
    ''' <summary>
    ''' Sale id of the last clicked row, written by dgvvent_Click and read by Bimp_Click.
    ''' </summary>
    Dim idv As Integer
    ''' <summary>
    ''' Rebuilt from zero on every search as the sum of the visible Total column.
    ''' </summary>
    Dim totalsum As Double
    ''' <summary>
    ''' Payment-method id taken from hidden column 4 of the clicked sale and used to look up its
    ''' name.
    ''' </summary>
    Dim fpg As Integer
    Dim nv As String

    Private Sub buscar_Click(sender As Object, e As EventArgs) Handles buscar.Click
        ' Each date becomes a quoted invariant yyyy-MM-dd text that is placed straight into the
        ' SQL. The start gets 00:00:00 and the end gets 23:59:59, so both boundary days are
        ' included whatever time the pickers hold.
        Dim desde As String = "'" & DateTimePicker1.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & " 00:00:00" & "'"

        Dim hasta As String = "'" & DateTimePicker2.Value.ToString("yyyy-MM-dd", System.Globalization.CultureInfo.InvariantCulture) & " 23:59:59" & "'"

        Try
            ' The join appends f_pago.forma after the ventas columns, at index 6. Because of this,
            ' column 6 is titled as the payment method while the raw id in column 4 is hidden.
            Dim csel As String = "select ventas.*, f_pago.forma from ventas inner join f_pago on ventas.idfp = f_pago.Id Where ventas.fecha >= " & desde & " AND ventas.fecha <= " & hasta
            Dim db As DataTable = Funciones.selectdt(csel)
            If db.Rows.Count > 0 Then
                dgvvent.DataSource = db
                Dim d As New Estilodgv(dgvvent)
                dgvvent.RowsDefaultCellStyle.BackColor = Color.LightBlue
                dgvvent.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                dgvvent.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                dgvvent.Columns(0).Width = 80
                dgvvent.Columns(2).Width = 130
                dgvvent.Columns(3).Width = 110
                dgvvent.Columns(5).Width = 120
                dgvvent.Columns(0).HeaderText = "Id"
                dgvvent.Columns(2).HeaderText = "Fecha"
                dgvvent.Columns(3).HeaderText = "Total"
                dgvvent.Columns(6).HeaderText = "Forma de pago"
                dgvvent.Columns(1).Visible = False
                dgvvent.Columns(4).Visible = False
                dgvvent.Columns(5).Visible = False
                dgvvent.Columns(3).DefaultCellStyle.Format = "C2"
                dgvvent.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                dgvvent.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            Else
                dgvvent.DataSource = Nothing
                MessageBox.Show("No Existen Ventas aún.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' The sum runs after the Try even on failure or an empty result, so the label then
        ' reflects whatever rows the grid still holds.
        totalsum = 0

        For Each row As DataGridViewRow In dgvvent.Rows
            ' Cells holding Nothing are skipped rather than added.
            If row.Cells(3).Value IsNot Nothing Then
                totalsum += row.Cells(3).Value
            End If
        Next
        total.Text = totalsum.ToString("C")
    End Sub

    Private Sub dgvvent_Click(sender As Object, e As EventArgs) Handles dgvvent.Click
        If dgvvent.CurrentRow Is Nothing Then Return
        Dim dg As Integer = dgvvent.CurrentRow.Index
        ' These column indices follow the search query's layout: 0 is the id, 2 the date, 3 the
        ' total and 4 the payment id.
        Dim totalVenta As Double = Convert.ToDouble(dgvvent.Item((3), dg).Value)
        idv = dgvvent.Item((0), dg).Value
        ' The seller label shows the logged-in user, not a value from the sale row.
        ven.Text = Loginp.nombre
        Venta.Text = idv
        Fecha.Text = Format(CDate(dgvvent.Item((2), dg).Value), "dd/MM/yyyy  HH:mm")
        totalv.Text = totalVenta.ToString("C")
        fpg = dgvvent.Item((4), dg).Value
        Dim fpc As New Lf_pago
        ' Only the first row of the reader is used, and the reader is closed before the next
        ' query.
        Dim lf As MySqlDataReader = fpc.Rec_fp(fpg)
        If lf.Read Then
            fp.Text = lf.Item("forma")
        End If
        lf.Close()

        'Subct
        Dim dvp As String = "select * from prod where idv=" & idv
        ' idv is an Integer, so it is concatenated directly into the product query.
        Dim vdv As DataTable = Funciones.selectdt(dvp)
        ' On an empty sale Dgvpro is cleared.
        If vdv.Rows.Count > 0 Then
            Dgvpro.DataSource = vdv
            Dim gcc As New EstiloDatagrid(Dgvpro)
            Dgvpro.RowsDefaultCellStyle.BackColor = Color.LightBlue
            Dgvpro.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Dgvpro.SelectionMode = DataGridViewSelectionMode.FullRowSelect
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
            MessageBox.Show("La Venta esta vacia no tiene productos")
        End If
    End Sub

    Private Sub ver_v_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DateTimePicker2.Value = Date.Today
        ' Only the date parts matter, since the search replaces the times with the day's bounds.
        DateTimePicker1.Value = Date.Today.AddDays(-30)
        If Loginp.imp <> 0 Then
            Bimp.Visible = True
        Else
            Bimp.Visible = False
        End If
    End Sub

    Private Sub Bimp_Click(sender As Object, e As EventArgs) Handles Bimp.Click
        ' Prints the last clicked sale held in idv.
        TicketPrinter.ImprimirTicket(idv)
    End Sub
End Class
