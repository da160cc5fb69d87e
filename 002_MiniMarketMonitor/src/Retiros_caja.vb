''' <summary>
''' Lists ticket rows with pag = 0 in a grid, totals their amounts and lets the user add a new
''' withdrawal. Load and guarda_Click run the same sequence: query, bind, format and sum, so the
''' grid and the Total label are rebuilt after each insert. nuevo_Click enables the entry controls
''' and zeroes retiro. tot_Enter, tot_TextChanged and tot_Leave turn the amount text into retiro,
''' which guarda_Click passes to Insertar_tic. Clicking a grid row copies that row into the same
''' controls, and cancel_Click and guarda_Click disable them again.
''' </summary>
Public Class Retiros_caja
    ''' <summary>
    ''' Sum of column 5 over the grid rows whose column 4 is not Nothing, recomputed from zero on
    ''' load and after each save.
    ''' </summary>
    Dim totalsum As Double
    ''' <summary>
    ''' Amount for the next insert; nuevo_Click sets it to 0 and tot_Leave sets it from the tot
    ''' text.
    ''' </summary>
    Dim retiro As Double

    Private Sub Retiros_caja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            Dim squp As String
            Dim tabup As DataTable
            squp = "select * from Tickets where pag = 0 "
            tabup = New DataTable
            tabup = Funciones.selectdt(squp$)
            If tabup.Rows.Count > 0 Then
                DataGridView2.DataSource = tabup
                Dim aspecto As New EstiloDatagrid(DataGridView2)
                DataGridView2.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' Columns are addressed by position in the Tickets result: 2 is the date, 4 the
                ' concept and 5 the amount, while 0, 1, 3 and 6 are hidden. DataGridView2_Click
                ' reads the same positions.
                DataGridView2.Columns(2).Width = 100 ' Ancho fijo de 100 píxeles
                DataGridView2.Columns(4).Width = 280   ' Ancho fijo de 280 píxeles
                DataGridView2.Columns(5).Width = 100   ' Ancho fijo de 100 píxeles
                DataGridView2.Columns(2).HeaderText = "Fecha"
                DataGridView2.Columns(4).HeaderText = "Concepto"
                DataGridView2.Columns(5).HeaderText = "Total"
                DataGridView2.Columns(0).Visible = False  ' Ocultar columna
                DataGridView2.Columns(1).Visible = False   ' Ocultar columna
                DataGridView2.Columns(3).Visible = False  ' Ocultar columna
                DataGridView2.Columns(6).Visible = False  ' Ocultar columna
                DataGridView2.Columns(5).DefaultCellStyle.Format = "C2"
            Else
                MessageBox.Show("No Existen Retiros Impagos.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' This runs outside the Try, so it also runs after a query error. Rows whose concept cell
        ' is Nothing are skipped, as the grid's new-row placeholder is when one is shown. For
        ' example, amounts 1500 and 250.5 give 1750.5, shown in the current culture's currency
        ' format.
        totalsum = 0
        For Each row As DataGridViewRow In DataGridView2.Rows
            If row.Cells(4).Value IsNot Nothing Then
                totalsum += row.Cells(5).Value
            End If
        Next
        Total.Text = totalsum.ToString("C")


        Dim sP As String
        Dim ta As DataTable
        sP = "select * from vendedores "
        ta = New DataTable
        ta = Funciones.selectdtc(sP$)
        Cbpara.DataSource = ta
        ' Id is the bound value, so SelectedValue is matched against Loginp.id and against the
        ' value in ticket column 3.
        Cbpara.ValueMember = "Id"
        Cbpara.DisplayMember = "nom"
        ' Clearing the selection lets the placeholder text show until a row is clicked or nuevo is
        ' pressed.
        Cbpara.SelectedIndex = -1
        Cbpara.Text = "Seleccione..."
        Cbpara.Enabled = False
        conc.Enabled = False
        tot.Enabled = False
        nuevo.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub

    Private Sub DataGridView2_Click(sender As Object, e As EventArgs) Handles DataGridView2.Click
        Dim index As Integer
        Dim importe As Double
        Dim idTicket, vend As Integer

        ' Nothing is filled in when the grid has no current row.
        If DataGridView2.CurrentRow Is Nothing Then Exit Sub
        index = DataGridView2.CurrentRow.Index
        importe = Convert.ToDouble(DataGridView2.Item(5, index).Value)
        idTicket = DataGridView2.Item(0, index).Value
        vend = DataGridView2.Item(1, index).Value
        Cbpara.SelectedValue = DataGridView2.Item(3, index).Value
        Fecha.Text = Format(CDate(DataGridView2.Item(2, index).Value), "dd/MM/yyyy")
        conc.Text = DataGridView2.Item(4, index).Value
        tot.Text = importe.ToString("C")
        Dim l As New Lvendedor
        ' ven shows the name that Lvendedor.Nom_tec returns for the id in hidden column 1.
        ven.Text = l.Nom_tec(vend)
        ' Only the buttons are reset here; the Enabled state of the entry controls is left
        ' unchanged, so a click during entry overwrites fields that stay editable.
        nuevo.Visible = True
        cancel.Visible = False
        guarda.Visible = False

    End Sub

    Private Sub nuevo_Click(sender As Object, e As EventArgs) Handles nuevo.Click
        ' A new entry starts with ven and Cbpara pointing at Loginp.id and today's date.
        ven.Text = Loginp.id & " - " & Loginp.nombre
        Fecha.Text = DateTime.Now.ToShortDateString()
        Cbpara.Enabled = True
        conc.Enabled = True
        tot.Enabled = True
        nuevo.Visible = False
        cancel.Visible = True
        guarda.Visible = True
        Cbpara.SelectedValue = Loginp.id
        conc.Clear()
        tot.Clear()
        ' Assigning 0 sets the text to "0" and raises tot_TextChanged.
        tot.Text = 0
        retiro = 0
        Cbpara.Focus()
    End Sub

    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        ven.Text = ""
        Cbpara.Enabled = False
        conc.Enabled = False
        tot.Enabled = False
        nuevo.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub

    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click
        Dim tic As New Ltickets
        ' retiro is reset by nuevo and set in tot_Leave. Clicking this button moves focus off tot
        ' first, so Leave runs before this handler.
        tic.Insertar_tic(Loginp.id, CInt(Cbpara.SelectedValue), conc.Text, retiro, 0)

        ' This repeats the query and formatting from Load, so the grid and Total include the row
        ' just inserted when it matches pag = 0.
        Try
            Dim squp As String
            Dim tabup As DataTable
            squp = "select * from Tickets where pag = 0 "
            tabup = New DataTable
            tabup = Funciones.selectdt(squp$)
            If tabup.Rows.Count > 0 Then
                DataGridView2.DataSource = tabup
                Dim aspecto As New EstiloDatagrid(DataGridView2)
                DataGridView2.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DataGridView2.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                DataGridView2.Columns(2).Width = 100 ' Ancho fijo de 100 píxeles
                DataGridView2.Columns(4).Width = 280   ' Ancho fijo de 280 píxeles
                DataGridView2.Columns(5).Width = 100   ' Ancho fijo de 100 píxeles
                DataGridView2.Columns(2).HeaderText = "Fecha"
                DataGridView2.Columns(4).HeaderText = "Concepto"
                DataGridView2.Columns(5).HeaderText = "Total"
                DataGridView2.Columns(0).Visible = False  ' Ocultar columna
                DataGridView2.Columns(1).Visible = False   ' Ocultar columna
                DataGridView2.Columns(3).Visible = False  ' Ocultar columna
                DataGridView2.Columns(6).Visible = False  ' Ocultar columna
                DataGridView2.Columns(5).DefaultCellStyle.Format = "C2"
            Else
                MessageBox.Show("No Existen Retiros Impagos.")
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        totalsum = 0
        For Each row As DataGridViewRow In DataGridView2.Rows
            If row.Cells(4).Value IsNot Nothing Then
                totalsum += row.Cells(5).Value
            End If
        Next
        Total.Text = totalsum.ToString("C")

        ' The controls return to the same disabled state that cancel_Click sets.
        ven.Text = ""
        Cbpara.Enabled = False
        conc.Enabled = False
        tot.Enabled = False
        nuevo.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub
    Private Sub tot_Enter(sender As Object, e As EventArgs) Handles tot.Enter
        Dim txt = DirectCast(sender, TextBox)
        ' The #,##0 pattern shows no decimals, so 1500.75 is displayed as 1,501, and that rounded
        ' text is what tot_Leave parses next.
        txt.Text = HelperMoneda.ParaNumero(txt.Text).ToString("#,##0")  ' Mostrar sin formato mientras edita
    End Sub

    Private Sub tot_Leave(sender As Object, e As EventArgs) Handles tot.Leave
        Dim txt = DirectCast(sender, TextBox)
        ' retiro is read from the typed text before the text is replaced with its C2 form.
        retiro = Convert.ToDouble(HelperMoneda.ParaNumero(txt.Text))
        ' The flag is True only while the C2 text is written, so the TextChanged call to
        ' FormatoEscribiendo caused by that assignment sees it set.
        HelperMoneda.CargandoDatos = True
        txt.Text = retiro.ToString("C2")
        HelperMoneda.CargandoDatos = False
    End Sub

    Private Sub tot_TextChanged(sender As Object, e As EventArgs) Handles tot.TextChanged
        ' This fires on every text change, including the ones made in code by nuevo_Click,
        ' tot_Enter, tot_Leave and a row click.
        HelperMoneda.FormatoEscribiendo(DirectCast(sender, TextBox))
    End Sub
End Class
