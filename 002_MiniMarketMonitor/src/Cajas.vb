''' <summary>
''' Lists the rows of the cajas table whose closing date falls between two pickers, adds a seller
''' name to each and totals their amounts. A search clears the grid, loads and filters the table,
''' binds it, fills the added Vendedor column through Lvendedor.Nom_tec, then sums column 4 into
''' Total. Double-clicking a row stores its hidden id in idc and shows its hidden column 5 in mssg.
''' On load the range defaults to the last 30 days.
''' </summary>
Public Class Cajas

    Private idc As Integer
    Private idv As Integer
    Private totalsum As Double
    Private nv As String

    Private Sub DataGridView1_DoubleClick(sender As Object, e As EventArgs) Handles DataGridView1.DoubleClick
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer
        index = DataGridView1.CurrentRow.Index
        idc = (DataGridView1.Item(0, index).Value)

        mssg.Text = (DataGridView1.Item(5, index).Value)

    End Sub

    Private Sub buscar_Click_1(sender As Object, e As EventArgs) Handles buscar.Click

        ' Clearing the columns drops the Vendedor column from the previous search, so it is not
        ' added twice.
        DataGridView1.Columns.Clear()
        DataGridView1.DataSource = Nothing
        mssg.Clear()
        Total.Clear()

        ' Both ends cover whole days. hasta holds the closing time as text in the current culture's
        ' short date and long time (Dcierre.Insertar_caja), so each row's date is read back from it.
        Dim dt As DataTable = selectdt("SELECT * FROM cajas")
        ' dt.Select() returns a separate array of rows, so rows can be removed from dt inside this
        ' loop.
        For Each fila As DataRow In dt.Select()
            If CDate(fila("hasta")).Date < DateTimePicker1.Value.Date OrElse CDate(fila("hasta")).Date > DateTimePicker2.Value.Date Then dt.Rows.Remove(fila)
        Next

        If dt.Rows.Count > 0 Then
            DataGridView1.DataSource = dt
            ' The column goes after the bound columns, at index 6, which the name loop below
            ' writes to.
            Dim colVendedor As New DataGridViewTextBoxColumn
            colVendedor.Name = "Vendedor"
            colVendedor.HeaderText = "Vendedor"
            colVendedor.Width = 100

            DataGridView1.Columns.Add(colVendedor)

            Dim ESTILO As New EstiloDatagrid(DataGridView1)
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            DataGridView1.Columns(2).Width = 110
            DataGridView1.Columns(3).Width = 110
            DataGridView1.Columns(4).Width = 100
            DataGridView1.Columns(0).Visible = False
            DataGridView1.Columns(2).HeaderText = "Desde"
            DataGridView1.Columns(3).HeaderText = "Hasta"
            DataGridView1.Columns(4).HeaderText = "Total"
            DataGridView1.Columns(1).Visible = False
            DataGridView1.Columns(5).Visible = False
        End If

        Dim vendedor = New Lvendedor()

        For Each fila As DataGridViewRow In DataGridView1.Rows
            ' Rows with an empty id cell are skipped.
            If fila.Cells(0).Value IsNot Nothing Then
                idv = fila.Cells(1).Value
                nv = vendedor.Nom_tec(idv)
                fila.Cells(6).Value = nv
            End If
        Next

        ' Reset on each search. Totals of 120.5 and 79.5 give 200, shown in the current culture's
        ' currency format.
        totalsum = 0

        For Each fila As DataGridViewRow In DataGridView1.Rows
            If fila.Cells(0).Value IsNot Nothing Then
                totalsum += fila.Cells(4).Value

            End If
        Next
        Total.Text = totalsum.ToString("C")

    End Sub
    Private Sub Cajas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only the date parts are compared, so the time of day these values carry does not matter.
        DateTimePicker1.Value = DateTime.Now.AddDays(-30)
        DateTimePicker2.Value = DateTime.Now
    End Sub
End Class
