''' <summary>
''' Manages a customer's running account: the form loads customers into a combo box, and picking one
''' fills two grids, one with that customer's sales (ventas) and one with their account payments
''' (pagoscc). Each grid is totalled, and the balance is shown as sales minus payments. Clicking a
''' sale lists its product lines. The payment panel takes an amount and a payment method, shows the
''' charged total with the method's surcharge and the balance that would remain, then saves the
''' payment and reloads the payment grid. The handlers share state through the class fields (idc,
''' totc, totp, saldo, totmix), so a customer must be chosen before the payment button is enabled,
''' and a method must be picked after the amount is typed, because editing the amount disables
''' saving again.
''' </summary>
Public Class Cuentas
    Dim totalsum As Double
    Dim pago As Double
    Dim subt As Double
    Dim totfp As Double
    ''' <summary>
    ''' Outstanding balance, totc minus totp. It is set when a customer is chosen and again after a
    ''' payment is saved, and the payment-method handler reads it to show what would remain.
    ''' </summary>
    Dim saldo As Double
    Dim totco As Double
    ''' <summary>
    ''' Amount typed in tap, parsed when a payment method is chosen. This unsurcharged value is what
    ''' Button2 stores as the payment.
    ''' </summary>
    Dim totmix As Double
    Dim resto As Double
    Dim totc As Double
    Dim totp As Double
    Dim fpg As Integer
    Dim idv As Integer
    ''' <summary>
    ''' Id of the selected customer, kept so Button2 can re-query the same customer's payments after
    ''' saving.
    ''' </summary>
    Dim idc As Integer
    Dim nv As String
    ''' <summary>
    ''' Shared seller lookup used to turn each row's hidden idv into a name for the added Vendedor
    ''' column.
    ''' </summary>
    Dim nt As New Lvendedor
    Private Sub Cuentas_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim cons = "select * from clientes "
        Dim dtc As DataTable = selectdt(cons)
        ' With no customers the combo is disabled as well, so no later handler can run and the
        ' form stays inert.
        If dtc.Rows.Count > 0 Then
            Cbclientes.DataSource = dtc
            Cbclientes.DisplayMember = "nom"
            Cbclientes.ValueMember = "Id"
            Cbclientes.Text = "Seleccione el Cliente"
            DgvCli.Enabled = False
            Dgvpro.Enabled = False
            Dgvp.Enabled = False
            bpagos.Enabled = False
            Panelpago.Visible = False
        Else
            Cbclientes.Enabled = False
            DgvCli.Enabled = False
            Dgvpro.Enabled = False
            Dgvp.Enabled = False
            bpagos.Enabled = False
            Panelpago.Visible = False
        End If
    End Sub

    Private Sub Cbclientes_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Cbclientes.SelectionChangeCommitted
        ' Columns are cleared as well as the data source, because each selection appends a
        ' Vendedor column; without this, reselecting would stack duplicate columns.
        DgvCli.DataSource = Nothing
        Dgvp.DataSource = Nothing
        DgvCli.Columns.Clear()
        Dgvp.Columns.Clear()
        Tcomp.Text = 0.ToString("C")
        Tpag.Text = 0.ToString("C")
        saldo = 0
        Label5.Text = saldo.ToString("C")
        idc = Cbclientes.SelectedValue
        ' Query column order fixes the cell indexes used below: 0 Id, 1 idv, 2 fecha, 3 tot, with
        ' the added Vendedor column landing at index 4.
        Dim consc = "select Id, idv, fecha, tot from ventas where idc=" & idc & " order by Id desc"
        Try
            Dim tcom As DataTable = selectdt(consc)
            If tcom.Rows.Count > 0 Then
                DgvCli.DataSource = tcom
                Dim vv As New DataGridViewTextBoxColumn
                With vv
                    .Name = "Vendedor"
                    .HeaderText = "Vendedor"
                    .Width = 75
                End With
                DgvCli.Columns.Add(vv)
                Dim lcli As New EstiloDatagrid(DgvCli)
                DgvCli.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DgvCli.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DgvCli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DgvCli.Columns(0).Width = 75
                DgvCli.Columns(1).Width = 75
                DgvCli.Columns(2).Width = 80
                DgvCli.Columns(3).Width = 100
                DgvCli.Columns(0).HeaderText = "Venta"
                ' idv is hidden but still read from cell 1 in the loop below to look up the seller
                ' name.
                DgvCli.Columns(1).Visible = False
                DgvCli.Columns(2).HeaderText = "Fecha"
                DgvCli.Columns(3).HeaderText = "Total"
                DgvCli.Columns(3).DefaultCellStyle.Format = "C2"
                DgvCli.Enabled = True
            Else
                DgvCli.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        totc = 0
        ' Sums the sale totals and fills in seller names, skipping rows whose first cell is empty.
        ' If the grid was left unbound, it has no rows, so totc stays 0. Example: sales of 100 and
        ' 50 give totc 150.
        For Each row As DataGridViewRow In DgvCli.Rows
            If Not (row.Cells(0).Value Is Nothing) Then
                idv = row.Cells(1).Value
                nv = nt.Nom_tec(idv)
                totc += row.Cells(3).Value
                row.Cells(4).Value = nv
            End If
        Next
        Tcomp.Text = totc.ToString("C")
        Dim conp = "select id, idv, fecha, TOT from pagoscc where IDC=" & idc & " order by Id desc"
        Try
            Dim tcomp As DataTable = selectdt(conp)
            If tcomp.Rows.Count > 0 Then
                Dgvp.DataSource = tcomp
                Dim vv As New DataGridViewTextBoxColumn
                With vv
                    .Name = "Vendedor"
                    .HeaderText = "Vendedor"
                    .Width = 75
                End With
                Dgvp.Columns.Add(vv)
                Dim lct As New EstiloDatagrid(Dgvp)
                Dgvp.RowsDefaultCellStyle.BackColor = Color.LightBlue
                Dgvp.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Dgvp.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Dgvp.Columns(0).Width = 75
                Dgvp.Columns(2).Width = 80
                Dgvp.Columns(3).Width = 100
                Dgvp.Columns(0).HeaderText = "id"
                Dgvp.Columns(1).Visible = False
                Dgvp.Columns(2).HeaderText = "Fecha"
                Dgvp.Columns(3).HeaderText = "Total"
                Dgvp.Columns(3).DefaultCellStyle.Format = "C2"
                Dgvp.Enabled = True
            Else
                Dgvp.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Same pass over payments. Continuing the example, a single payment of 40 gives totp 40,
        ' so saldo below becomes 150 − 40 = 110.
        totp = 0
        For Each row As DataGridViewRow In Dgvp.Rows
            If Not (row.Cells(0).Value Is Nothing) Then
                idv = row.Cells(1).Value
                nv = nt.Nom_tec(idv)
                totp += row.Cells(3).Value
                row.Cells(4).Value = nv
            End If
        Next
        Tpag.Text = totp.ToString("C")
        saldo = totc - totp
        Label5.Text = saldo.ToString("C")
        ' Product detail stays disabled until a sale row is clicked; payments become possible only
        ' once a customer is loaded.
        Dgvpro.Enabled = False
        bpagos.Enabled = True
    End Sub

    Private Sub DgvCli_Click(sender As Object, e As EventArgs) Handles DgvCli.Click
        ' Clicking headers or empty space can leave no current row, so the handler exits before
        ' reading cells.
        If DgvCli.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = DgvCli.CurrentRow.Index
        Dim tot As Double = Convert.ToDouble(DgvCli.Item(3, fila).Value)
        Dim idVenta As Integer = Convert.ToInt32(DgvCli.Item(0, fila).Value)
        Dim ven As New Lvendedor
        Dim idVendedor As String = Convert.ToInt32(DgvCli.Item(1, fila).Value)
        Me.ven.Text = ven.Nom_tec(idVendedor)
        Me.Venta.Text = idVenta
        Fecha.Text = Format(CType(DgvCli.Item(2, fila).Value, Date), "dd/MM/yyyy  HH:mm")
        totalv.Text = tot.ToString("C")
        ' Product lines are matched to the sale by idv equal to the clicked sale's Id.
        Dim consd = "select * from prod where idv=" & idVenta
        Dim dt As DataTable = selectdt(consd)
        If dt.Rows.Count > 0 Then
            Dgvpro.DataSource = dt
            Dim dgtcom As New EstiloDatagrid(Dgvpro)
            Dgvpro.RowsDefaultCellStyle.BackColor = Color.LightBlue
            Dgvpro.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Dgvpro.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Indexes assume the prod table's column order: columns 0, 1, 3 and 8 are hidden, and
            ' the rest are sized and labelled as code, quantity, description, price and amount.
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
        ' Clicking a sale enables all three grids, including the payment grid even if it had been
        ' disabled for having no rows.
        DgvCli.Enabled = True
        Dgvpro.Enabled = True
        Dgvp.Enabled = True
    End Sub

    Private Sub bpagos_Click(sender As Object, e As EventArgs) Handles bpagos.Click
        ' Payment methods with Id 2 and 3 are left out of the list offered here.
        Dim selfp = "select * from f_pago where Id <>2 And Id <>3"
        Dim dt = New DataTable
        dt = selectdt(selfp)
        fpvm.DataSource = dt
        fpvm.DisplayMember = "forma"
        fpvm.ValueMember = "Id"
        fpvm.Text = "Seleccione..."
        ' Saving stays disabled until a method is chosen and the entered amount is positive.
        Button2.Enabled = False
        Panelpago.Visible = True
        tap.Focus()
        tap.SelectAll()
    End Sub

    ''' <summary>
    ''' Recomputes the preview each time a method is chosen, using the amount currently in tap and
    ''' the method's surcharge percentage.
    ''' </summary>
    Private Sub fpvm_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles fpvm.SelectionChangeCommitted
        Dim nfp As New Lf_pago
        Dim rec As MySql.Data.MySqlClient.MySqlDataReader
        ' recargo stays 0 when the method has no row, and then no surcharge is applied.
        rec = nfp.Rec_fp(fpvm.SelectedValue)
        Dim recargo As Double
        If rec.Read Then
            Dim recx As String = rec.Item("rec")
            recargo = recx
        End If
        rec.Close()
        ' tap.Text is converted to a number; text that is not numeric gives 0, so saving stays off.
        Double.TryParse(tap.Text, totmix)
        If recargo = 0 Then
            totcob.Text = totmix.ToString("C")
            resto = saldo - totmix
            totfp = totmix
            Lsa.Text = resto.ToString("C")
        Else
            ' Surcharge is a percentage of the amount. Example: an amount of 100 with a rec of 10
            ' gives 100 + 1000/100 = 110 charged. The remaining balance still subtracts only the
            ' 100, so the surcharge does not reduce the debt.
            totco = totmix + ((totmix * recargo) / 100)
            resto = saldo - totmix
            totcob.Text = totco.ToString("C")
            totfp = totco
            Lsa.Text = resto.ToString("C")
        End If
        If totmix > 0 Then
            Button2.Enabled = True
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim pagocc As New Lpagos
        ' Stores totmix, the unsurcharged amount, against the selected customer, the logged-in
        ' user's id and the chosen method.
        pagocc.Insertar_pag(Cbclientes.SelectedValue, Loginp.id, totmix, fpvm.SelectedValue)
        Dim conp = "select id, idv, fecha, TOT from pagoscc where IDC=" & idc & " order by Id desc"
        Dgvp.DataSource = Nothing
        ' Unbinding alone leaves the manually added Vendedor column, so rows and columns are
        ' cleared before rebinding to avoid a duplicate column.
        Dgvp.Rows.Clear()
        Dgvp.Columns.Clear()

        Try
            Dim tcomp As DataTable = selectdt(conp)
            If tcomp.Rows.Count > 0 Then
                Dgvp.DataSource = tcomp
                Dim vv As New DataGridViewTextBoxColumn
                With vv
                    .Name = "Vendedor"
                    .HeaderText = "Vendedor"
                    .Width = 75
                End With
                Dgvp.Columns.Add(vv)
                Dim lcm As New EstiloDatagrid(Dgvp)
                Dgvp.RowsDefaultCellStyle.BackColor = Color.LightBlue
                Dgvp.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Dgvp.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Dgvp.Columns(0).Width = 75
                Dgvp.Columns(2).Width = 80
                Dgvp.Columns(3).Width = 100
                Dgvp.Columns(0).HeaderText = "id"
                Dgvp.Columns(1).Visible = False
                Dgvp.Columns(2).HeaderText = "Fecha"
                Dgvp.Columns(3).HeaderText = "Total"
                Dgvp.Columns(3).DefaultCellStyle.Format = "C2"
                Dgvp.Enabled = True
            Else
                Dgvp.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
        ' Only payments are re-summed. totc still holds the sales total from the last customer
        ' selection, which a payment does not change.
        totp = 0
        For Each row As DataGridViewRow In Dgvp.Rows
            If Not (row.Cells(0).Value Is Nothing) Then
                idv = row.Cells(1).Value
                nv = nt.Nom_tec(idv)
                totp += row.Cells(3).Value
                row.Cells(4).Value = nv
            End If
        Next
        Tpag.Text = totp.ToString("C")
        saldo = totc - totp
        Label5.Text = saldo.ToString("C")
        ' Hiding the panel ends the payment. The next payment starts from bpagos again, which
        ' reloads the method list.
        Dgvpro.Enabled = False
        Panelpago.Visible = False
    End Sub

    Private Sub tap_TextChanged(sender As Object, e As EventArgs) Handles tap.TextChanged
        ' Any edit to the amount invalidates the preview, so the method must be picked again to
        ' recompute totals before saving.
        Button2.Enabled = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Closes the payment panel without saving. totmix and the preview labels keep their last
        ' values.
        Panelpago.Visible = False
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click

    End Sub
End Class
