''' <summary>
''' Shows, for a chosen supplier, the articles flagged for alerts whose stock has fallen to or below
''' their minimum. On load, the supplier combo is filled from Proveedores, showing "nom" and keeping
''' "Id" as each item's value. Committing a selection runs the filtered Articulos query; the grid is
''' bound and formatted only when rows come back. All grid formatting is done by column position, so
''' it depends on the column order that select * returns from Articulos.
''' </summary>
Public Class Stockmin

    Private nfi As Globalization.CultureInfo = New System.Globalization.CultureInfo("es-AR")
    Private Sub Stockmin_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sql = "select * from Proveedores "
        Dim dt As DataTable = selectdt(sql)
        Cbprov.DataSource = dt
        Cbprov.DisplayMember = "nom"
        Cbprov.ValueMember = "Id"

    End Sub

    Private Sub Cbprov_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Cbprov.SelectionChangeCommitted
        ' SelectedValue yields the supplier Id because ValueMember was set to "Id" on load.
        Dim id As Integer = CInt(Cbprov.SelectedValue)
        ' Clearing first means a supplier with no matching articles leaves an empty grid instead
        ' of the previous supplier's list.
        DataGridView2.DataSource = Nothing
        ' Stock<=minimo also lists articles exactly at their minimum, e.g. stock 5 with minimum 5.
        Dim sql = "select *  from Articulos where prov=" & CStr(id) & " AND aviso=1 AND Stock<=minimo"
        Dim dt As DataTable = selectdt(sql)

        ' The indexed column settings below only run on a bound grid, which needs at least 13
        ' columns.
        If dt.Rows.Count > 0 Then
            DataGridView2.DataSource = dt
            Dim estilodtg = New Estilodgv(DataGridView2)
            DataGridView2.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView2.Columns(0).Width = 130
            DataGridView2.Columns(2).Width = 320
            DataGridView2.Columns(4).Width = 100
            DataGridView2.Columns(5).Width = 80
            DataGridView2.Columns(6).Width = 100
            DataGridView2.Columns(8).Width = 100

            DataGridView2.Columns(9).Width = 60
            DataGridView2.Columns(10).Width = 60
            DataGridView2.Columns(11).Width = 60

            DataGridView2.Columns(0).HeaderText = "Código"
            DataGridView2.Columns(2).HeaderText = "Descripcion"
            DataGridView2.Columns(4).HeaderText = "Costo Pack"
            DataGridView2.Columns(5).HeaderText = "Cant. Pack"
            DataGridView2.Columns(6).HeaderText = "Costo"

            DataGridView2.Columns(8).HeaderText = "Precio"

            ' C2 renders currency with two decimals using the thread's current culture.
            DataGridView2.Columns(4).DefaultCellStyle.Format = "C2"
            DataGridView2.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DataGridView2.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns(6).DefaultCellStyle.Format = "C2"
            DataGridView2.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DataGridView2.Columns(8).DefaultCellStyle.Format = "C2"
            DataGridView2.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DataGridView2.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            DataGridView2.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            ' G0 gives general numeric format at the type's default precision.
            DataGridView2.Columns(5).DefaultCellStyle.Format = "G0"
            DataGridView2.Columns(9).DefaultCellStyle.Format = "G0"
            DataGridView2.Columns(10).DefaultCellStyle.Format = "G0"
            DataGridView2.Columns(1).DefaultCellStyle.Format = "G0"
            ' Columns 1, 3, 7 and 12 are hidden but stay bound in the row data.
            DataGridView2.Columns(1).Visible = False
            DataGridView2.Columns(3).Visible = False
            DataGridView2.Columns(7).Visible = False
            DataGridView2.Columns(12).Visible = False

        End If
    End Sub
End Class
