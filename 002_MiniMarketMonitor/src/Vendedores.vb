''' <summary>
''' Windows form for keeping the seller list and viewing each seller's unpaid tickets. On load it
''' fills the seller grid and the level combo. A click on a seller row copies that row's columns
''' into the class fields and text boxes, then loads the seller's unpaid tickets and their total.
''' Nuevo and editar set the shared acc flag that guarda reads to choose between inserting and
''' updating through Lvendedor. Editing and the password reset both act on the idv and nom left by
''' the last row click, so a row must be clicked first.
''' </summary>
Public Class Vendedores
    Dim nom As String
    Dim tel As String
    Dim dire As String
    Dim ciu As String
    Dim ema As String
    Dim user As String
    Dim pass As String
    ''' <summary>
    ''' Sum of the Importe column of the tickets shown in DataGridView2, restarted from zero on each
    ''' load. For example, tickets of 10.00 and 2.50 give 12.5, which Totcc shows in currency
    ''' format.
    ''' </summary>
    Dim totalsum As Double
    ''' <summary>
    ''' Mode flag: 1 set by Nuevo means insert and 2 set by editar means update. It starts at 0 and
    ''' is not reset after saving, so with 0 guarda only reloads the grid.
    ''' </summary>
    Dim acc As Integer
    ''' <summary>
    ''' Id of the seller in the row last clicked; update, password reset and the ticket query all
    ''' use it until another row is clicked.
    ''' </summary>
    Dim idv As Integer
    Dim niv As Integer
    Dim idt As Integer


    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click
        nom = Nombre.Text
        tel = telfono.Text
        dire = direccion.Text
        ciu = ciudad.Text
        ema = email.Text
        user = ususario.Text
        ' Cbniv's ValueMember is the nivel table's Id (set on load), so this is a level Id, not
        ' the shown text.
        niv = Cbniv.SelectedValue
        If acc = 1 Then
            Dim ln As New Lvendedor
            ln.Insertar_tec(nom, tel, dire, ciu, ema, user, niv)
        ElseIf acc = 2 Then
            Dim ln As New Lvendedor
            ln.Update_tec(idv, nom, tel, dire, ciu, ema, user, niv)
        End If
        ' The seller list is reloaded after saving so the grid shows the inserted or changed row.
        ' If the table comes back empty, the grid keeps its previous data source.
        Dim str As String
        str = "select * FROM Vendedores"
        Dim d As DataTable = selectdtc(str)    ' obetener todos los registros
        If d.Rows.Count > 0 Then
            With DataGridView1
                .DataSource = d
            End With
        End If
        ' Limpiar
        Nombre.Clear()
        telfono.Clear()
        direccion.Clear()
        ciudad.Clear()
        email.Clear()
        ususario.Clear()
        ' Form returns to the idle state: level Id 1, only Nuevo visible, combo locked.
        Cbniv.SelectedValue = 1
        Nuevo.Visible = True
        editar.Visible = False
        cancel.Visible = False
        guarda.Visible = False
        rest.Visible = False
        Cbniv.Enabled = False
    End Sub

    Private Sub rest_Click(sender As Object, e As EventArgs) Handles rest.Click
        ' nom and idv come from the last row click, so the prompt names the seller whose password
        ' Update_pass resets.
        If MsgBox("Desea restablecer la Contraseña del vendedor " & nom & "?", MsgBoxStyle.YesNo) = vbYes Then
            Dim ln As New Lvendedor
            ln.Update_pass(idv)
        End If
    End Sub

    ''' <summary>
    ''' Marks every listed ticket as paid through Ltickets.Update_tic, then reloads the unpaid list
    ''' and recomputes the total shown in Totcc.
    ''' </summary>
    Private Sub pagar_Click(sender As Object, e As EventArgs)
        If MsgBox("Va a marcar como pagados los Ticket de " & nom & " por un Total de $ " & totalsum & vbCrLf & " ¿Desea Continuar?", MsgBoxStyle.YesNo) = vbYes Then
            ' Id is read by column name; after the reload below, index 2 is Importe in this routine's own select order.
            For Each filat As DataGridViewRow In DataGridView2.Rows
                ' The grid's blank new-entry row has no value in Id, so this check skips it.
                If filat.Cells("Id").Value IsNot Nothing Then
                    idt = filat.Cells("Id").Value
                    Dim cp As New Ltickets
                    cp.Update_tic(idt)
                End If
            Next
            ' The grid is cleared before reloading so that, once no unpaid tickets remain, the
            ' tickets just paid are no longer shown.
            DataGridView2.DataSource = Nothing
            Dim str As String
            str = "select fecha, Concepto, Importe, Id FROM tickets where Para=@ven And Pagado=0"
            Dim d As DataTable = selectdt(str)    ' obetener todos los registros
            If d.Rows.Count > 0 Then
                With DataGridView2
                    .DataSource = d
                End With
            End If
            ' Total is rebuilt from zero so it reflects only the tickets still listed after the
            ' update.
            totalsum = 0
            For Each filat As DataGridViewRow In DataGridView2.Rows
                If filat.Cells(2).Value IsNot Nothing Then
                    totalsum += filat.Cells(2).Value
                End If
            Next
            Totcc.Text = totalsum.ToString("C")
        End If
    End Sub

    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        ' Limpiar
        Nombre.Clear()
        telfono.Clear()
        direccion.Clear()
        ciudad.Clear()
        email.Clear()
        ususario.Clear()
        Cbniv.SelectedValue = 1
        Nuevo.Visible = True
        editar.Visible = False
        cancel.Visible = False
        guarda.Visible = False
        rest.Visible = False
        Cbniv.Enabled = False
    End Sub

    Private Sub Nuevo_Click(sender As Object, e As EventArgs) Handles Nuevo.Click
        'variables
        acc = 1
        ' Limpiar
        Nombre.Clear()
        telfono.Clear()
        direccion.Clear()
        ciudad.Clear()
        email.Clear()
        ususario.Clear()
        Cbniv.SelectedValue = 1
        Nombre.ReadOnly = False
        telfono.ReadOnly = False
        direccion.ReadOnly = False
        ciudad.ReadOnly = False
        email.ReadOnly = False
        ususario.ReadOnly = False
        Cbniv.Enabled = True
        Nuevo.Visible = False
        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True
        rest.Visible = False
    End Sub

    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click
        acc = 2
        Nombre.ReadOnly = False
        telfono.ReadOnly = False
        direccion.ReadOnly = False
        ciudad.ReadOnly = False
        email.ReadOnly = False
        ususario.ReadOnly = False
        Cbniv.Enabled = True
        Nuevo.Visible = False
        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True
        rest.Visible = False
    End Sub

    Private Sub Vendedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim str As String
        str = "select * FROM Vendedores"
        Dim d As DataTable = selectdtc(str)    ' obetener todos los registros
        If d.Rows.Count > 0 Then
            With DataGridView1
                .DataSource = d
                'ajustar las columnas
                Dim est1 As New EstiloDatagrid(DataGridView1)

                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' Column indexes follow the Vendedores table order: 0 Id, 1 name, 2 phone, then
                ' address, city, email, user, password and level, which stay hidden here.
                ' DataGridView1_Click reads the same positions.
                .Columns(0).Width = 60
                .Columns(1).Width = 200
                .Columns(2).Width = 100
                .Columns(0).HeaderText = "Id"
                .Columns(1).HeaderText = "Nombre"
                .Columns(2).HeaderText = "Teléfono"
                .Columns(3).Visible = False
                .Columns(4).Visible = False
                .Columns(5).Visible = False
                .Columns(6).Visible = False
                .Columns(7).Visible = False
                .Columns(8).Visible = False
            End With
        End If
        Dim str1 As String
        str1 = "select * from nivel "
        Dim q As DataTable = selectdt(str1)    ' obetener todos los registros
        ' Binding the combo with ValueMember Id lets guarda and the row click set and read levels
        ' by Id.
        Cbniv.DataSource = q
        Cbniv.DisplayMember = "nivel"
        Cbniv.ValueMember = "Id"

        Nuevo.Visible = True
        editar.Visible = False
        cancel.Visible = False
        guarda.Visible = False
        rest.Visible = False
    End Sub

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        ' Clicks on headers or on the blank new-entry row leave no data row to read, so the
        ' handler stops there.
        If DataGridView1.CurrentRow Is Nothing OrElse DataGridView1.CurrentRow.IsNewRow Then Exit Sub
        Dim fi = DataGridView1.CurrentRow.Index
        idv = DataGridView1.Item(0, fi).Value
        nom = DataGridView1.Item(1, fi).Value
        ' Phone, address, city and email may be NULL and are turned into empty strings. User,
        ' password and level are assigned directly, so those columns are expected to hold values.
        tel = If(DataGridView1.Item(2, fi).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(2, fi).Value))
        dire = If(DataGridView1.Item(3, fi).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(3, fi).Value))
        ciu = If(DataGridView1.Item(4, fi).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(4, fi).Value))
        ema = If(DataGridView1.Item(5, fi).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(5, fi).Value))
        user = DataGridView1.Item(6, fi).Value
        pass = DataGridView1.Item(7, fi).Value
        niv = DataGridView1.Item(8, fi).Value
        Dim str As String
        ' idv is an Integer from column 0, so the query text only ever gets a number appended.
        ' Tickets with pag=0 are the unpaid ones for this seller.
        str = "select * FROM Tickets where para=" & idv & " And pag=0"
        Dim d As DataTable = selectdt(str)    ' obetener todos los registros
        ' Bound even when empty, so a seller with none unpaid does not keep the previous one's list.
        DataGridView2.DataSource = d
        If d.Rows.Count > 0 Then
            With DataGridView2
                'ajustar las columnas
                Dim est2 As New EstiloDatagrid(DataGridView2)

                .RowsDefaultCellStyle.BackColor = Color.LightBlue
                .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect
                ' Index positions here follow the Tickets table: 2 is the date, 4 the concept and
                ' 5 the amount, which is formatted as currency. The other columns are hidden.
                .Columns(2).Width = 80
                .Columns(4).Width = 150
                .Columns(5).Width = 150
                .Columns(2).HeaderText = "fecha"
                .Columns(4).HeaderText = "Concepto"
                .Columns(5).HeaderText = "Importe"
                .Columns(5).DefaultCellStyle.Format = "C2"
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(0).Visible = False
                .Columns(1).Visible = False
                .Columns(3).Visible = False
                .Columns(6).Visible = False
            End With
        End If
        Label7.Text = "Tickets de : " & nom
        ' calculo para el total del Ticket
        totalsum = 0
        For Each filat As DataGridViewRow In DataGridView2.Rows
            ' Cell 0 is empty only on the blank new-entry row, so every real ticket adds its
            ' column-5 amount. With no tickets the total stays 0.
            If filat.Cells(0).Value IsNot Nothing Then
                totalsum += filat.Cells(5).Value
            End If
        Next
        Totcc.Text = totalsum.ToString("C")

        Nombre.Text = nom
        telfono.Text = tel
        direccion.Text = dire
        ciudad.Text = ciu
        email.Text = ema
        ususario.Text = user
        ' niv is the level Id read from column 8, which matches the combo's ValueMember.
        Cbniv.SelectedValue = niv
        Nuevo.Visible = True
        ' With a seller selected, editing and the password reset become available, while saving
        ' waits for editar.
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
        rest.Visible = True
    End Sub

End Class
