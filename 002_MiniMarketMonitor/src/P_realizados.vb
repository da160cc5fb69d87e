' Lists the payments stored in the pagos table between two chosen dates and shows the details of
' the clicked one. buscar_Click builds a date-range query joined to f_pago for the payment method
' name, loads it through selectdt and binds the result to the grid. Clicking a row copies its
' date, concept, amount and method into labels, keeping the amount in the total field. Loading the
' form sets the range to the last thirty days.
Imports MySql.Data.MySqlClient
Imports System.Globalization
Public Class P_realizados
    Dim total As Double
    Private Sub buscar_Click(sender As Object, e As EventArgs) Handles buscar.Click

        ' The start and end times cover both chosen days in full; picking the same day twice gives
        ' 00:00:00 to 23:59:59 of that day.
        Dim dateFrom As String = "'" & DateTimePicker1.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & " 00:00:00'"
        Dim dateTo As String = "'" & DateTimePicker2.Value.ToString("yyyy-MM-dd", CultureInfo.InvariantCulture) & " 23:59:59'"
        ' The joined method name comes after all pagos columns, which puts it at index 6 for the
        ' grid code below.
        Dim s As String = "SELECT pagos.*, f_pago.forma FROM pagos INNER JOIN f_pago ON pagos.fp = f_pago.Id WHERE pagos.fecha >= " & dateFrom & " AND pagos.fecha <= " & dateTo

        Dim dt1 As DataTable = selectdt(s)

        ' With no rows, the grid is cleared.
        If dt1.Rows.Count > 0 Then
            DataGridView2.DataSource = dt1

            Dim o As New EstiloDatagrid(DataGridView2)
            DataGridView2.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' These indexes follow the pagos column order; 0, 1 and 5 are hidden and 4 is the
            ' amount, shown as currency.
            DataGridView2.Columns(0).Width = 100
            DataGridView2.Columns(3).Width = 245
            DataGridView2.Columns(4).Width = 100
            DataGridView2.Columns(5).Width = 100

            DataGridView2.Columns(2).HeaderText = "Fecha"
            DataGridView2.Columns(3).HeaderText = "Concepto"
            DataGridView2.Columns(4).HeaderText = "Importe"
            DataGridView2.Columns(6).HeaderText = "F. Pago"


            DataGridView2.Columns(0).Visible = False
            DataGridView2.Columns(1).Visible = False
            DataGridView2.Columns(5).Visible = False

            DataGridView2.Columns(4).DefaultCellStyle.Format = "C2"
        Else
            DataGridView2.DataSource = Nothing
        End If


    End Sub

    Private Sub DataGridView2_Click(sender As Object, e As EventArgs) Handles DataGridView2.Click
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        Dim r As Integer
        r = DataGridView2.CurrentRow.Index


        Fecha.Text = DataGridView2.Item(2, r).Value
        conc.Text = DataGridView2.Item(3, r).Value

        ' The amount is kept as a number so it can be formatted as currency below.
        total = DataGridView2.Item(4, r).Value

        Label8.Text = DataGridView2.Item(6, r).Value


        tot.Text = total.ToString("C")



    End Sub

    Private Sub P_realizados_Load(sender As Object, e As EventArgs) Handles Me.Load
        DateTimePicker1.Value = Date.Now.AddDays(-30)

        DateTimePicker2.Value = Date.Now
    End Sub
End Class
