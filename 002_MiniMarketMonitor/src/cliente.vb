''' <summary>
''' Customer-maintenance form that lists customers in a grid with a running balance and lets the
''' user create or edit a name, phone and enabled flag. The field acc holds the mode: nuevo sets 1
''' (new), editar sets 2 (edit), and cancel and guarda reset it to 0. guarda reads acc to choose
''' between Lclientes.Insertar_cli and Update_cli, then re-runs the same balance query used at load
''' so the grid shows the change. Clicking a grid row copies that row's id into idc and its values
''' into the inputs; an edit save writes back to that idc.
''' </summary>
Public Class cliente
    ''' <summary>
    ''' acc is the mode flag (0 idle, 1 new, 2 edit), idc is the id of the last clicked row, and hab
    ''' stores the enabled checkbox as 1 or 0.
    ''' </summary>
    Dim idc, hab, acc As Integer
    Dim nom, tel As String
    Dim sal As Double
    Dim totalsum, totalp As Double
    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click
        ' Mode 2 makes guarda call Update_cli with idc, so this depends on DgvCli_Click having
        ' already loaded a row into idc and the inputs.
        acc = 2
        nombre.ReadOnly = False
        telfono.ReadOnly = False
        avi.Enabled = True
        nuevo.Visible = False
        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True
    End Sub

    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        ' Returns to idle mode and blanks the inputs; editar stays disabled until another row is
        ' clicked, because the cleared fields no longer match idc.
        acc = 0
        nombre.Clear()
        telfono.Clear()
        saldo.Text = 0.ToString("C")
        nombre.ReadOnly = True
        telfono.ReadOnly = True
        avi.Enabled = False
        nombre.Clear()
        telfono.Clear()
        nombre.ReadOnly = True
        telfono.ReadOnly = True
        nuevo.Visible = True
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
        editar.Enabled = False
    End Sub

    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click
        Dim LL As Lclientes
        nom = nombre.Text
        tel = telfono.Text
        ' The checkbox is stored as 1 or 0 to match the hab column, which DgvCli_Click later reads
        ' back and compares with 1.
        If avi.Checked = True Then
            hab = 1
        Else
            hab = 0
        End If


        ' With acc at 0 neither branch runs, and only the grid refresh below happens.
        If acc = 1 Then
            LL = New Lclientes()
            LL.Insertar_cli(nom, tel, hab)
        ElseIf acc = 2 Then
            LL = New Lclientes()
            LL.Update_cli(idc, nom, tel, hab)
        End If

        ' Consulta SQL para obtener los datos actualizados
        Dim sql As String = "SELECT C.Id, C.nom, C.tel, C.hab, (COALESCE(V.TotalVentas, 0) - COALESCE(P.TotalPagos, 0)) AS Saldo " &
        "FROM Clientes AS C " &
        "LEFT JOIN (SELECT idc, SUM(tot) AS TotalVentas FROM Ventas GROUP BY idc) AS V ON C.Id = V.idc " &
        "LEFT JOIN (SELECT idc, SUM(tot) AS TotalPagos FROM Pagoscc GROUP BY idc) AS P ON C.Id = P.idc"

        ' Crear una nueva instancia de DataTable
        Dim db As New DataTable
        ' This is the same query cliente_Load runs, so the refreshed grid has the same columns and
        ' balances as at startup.
        db = Funciones.selectdt(sql)

        ' The grid is rebound only when rows come back; on an empty result it keeps its previous
        ' contents.
        If db.Rows.Count > 0 Then
            ' Establece el DataGridView
            DgvCli.DataSource = db
            ' Apliquemos estilos 
            Dim esd As New EstiloDatagrid(DgvCli)

            ' Definir colores de fila estándar y alternada
            DgvCli.RowsDefaultCellStyle.BackColor = Color.LightBlue
            ' fila estándar
            DgvCli.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            ' fila alternada
            DgvCli.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            ' Column indices follow the SELECT order: 0 Id, 1 nom, 2 tel, 3 hab, 4 Saldo.
            ' DgvCli_Click reads cells by these same indices, so reordering the query affects
            ' both.
            DgvCli.Columns(0).Width = 60
            DgvCli.Columns(1).Width = 200
            DgvCli.Columns(2).Width = 100
            DgvCli.Columns(3).Width = 100

            'cambiamos nombre a columns titles
            DgvCli.Columns(0).HeaderText = "Id"
            DgvCli.Columns(1).HeaderText = "Nombre"
            DgvCli.Columns(2).HeaderText = "Teléfono"
            DgvCli.Columns(4).HeaderText = "Saldo"

            'Hacer invisibles
            DgvCli.Columns(3).Visible = False

            ' Formatear las columnas para mostrar valores monetarios
            DgvCli.Columns(4).DefaultCellStyle.Format = "C2"
            DgvCli.Enabled = True

        End If


        ' Resets the form to idle in the same way cancel does, so the saved values are not left
        ' editable.
        nombre.Clear()
        telfono.Clear()
        avi.Enabled = False
        acc = 0
        nombre.ReadOnly = True
        telfono.ReadOnly = True
        avi.Enabled = False
        nuevo.Visible = True
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
        editar.Enabled = False
    End Sub

    Private Sub nuevo_Click(sender As Object, e As EventArgs) Handles nuevo.Click
        acc = 1
        nombre.Clear()
        telfono.Clear()
        saldo.Text = 0.ToString("C")
        nombre.ReadOnly = False
        telfono.ReadOnly = False
        avi.Enabled = True
        nuevo.Visible = False
        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True
        avi.Checked = True
    End Sub

    Private Sub DgvCli_Click(sender As Object, e As EventArgs) Handles DgvCli.Click
        Dim index As Integer
        ' Ignores clicks that leave no current row or land on the grid's blank new-entry row.
        If DgvCli.CurrentRow Is Nothing OrElse DgvCli.CurrentRow.IsNewRow Then Exit Sub
        index = DgvCli.CurrentRow.Index
        idc = DgvCli.Item(0, index).Value
        Me.nombre.Text = DgvCli.Item(1, index).Value
        ' A NULL phone becomes an empty string instead of being assigned to the text box.
        Me.telfono.Text = If(IsDBNull(DgvCli.Item(2, index).Value), "", DgvCli.Item(2, index).Value.ToString())
        ' Saldo is never NULL here, because the query wraps both totals in COALESCE.
        sal = DgvCli.Item(4, index).Value
        saldo.Text = sal.ToString("C")
        ' hab comes from column 3, which is hidden but still holds the value.
        hab = DgvCli.Item(3, index).Value
        If hab = 1 Then
            Me.avi.Checked = True
        Else
            Me.avi.Checked = False
        End If

        nuevo.Visible = True
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
        ' editar becomes usable only once a row has filled idc and the inputs.
        editar.Enabled = True
    End Sub


    Private Sub cliente_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failure in the query or the grid setup is shown in a message box, and the form still
        ' opens.
        Try
            ' Consulta SQL para obtener los datos actualizados
            Dim sql As String = "SELECT C.Id, C.nom, C.tel, C.hab, (COALESCE(V.TotalVentas, 0) - COALESCE(P.TotalPagos, 0)) AS Saldo " &
        "FROM Clientes AS C " &
        "LEFT JOIN (SELECT idc, SUM(tot) AS TotalVentas FROM Ventas GROUP BY idc) AS V ON C.Id = V.idc " &
        "LEFT JOIN (SELECT idc, SUM(tot) AS TotalPagos FROM Pagoscc GROUP BY idc) AS P ON C.Id = P.idc"

            ' Crear una nueva instancia de DataTable
            Dim db As New DataTable
            ' Saldo is each customer's summed Ventas.tot minus summed Pagoscc.tot. The LEFT JOINs
            ' keep customers with no rows, and COALESCE turns their missing totals into 0. For
            ' example, sales of 150 and payments of 100 give 50, and no sales with payments of 20
            ' gives -20.
            db = Funciones.selectdt(sql)

            If db.Rows.Count > 0 Then
                ' Establece el DataGridView
                DgvCli.DataSource = db
                ' Apliquemos estilos 
                Dim esd As New EstiloDatagrid(DgvCli)

                ' Definir colores de fila estándar y alternada
                DgvCli.RowsDefaultCellStyle.BackColor = Color.LightBlue
                ' fila estándar
                DgvCli.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                ' fila alternada
                DgvCli.SelectionMode = DataGridViewSelectionMode.FullRowSelect

                DgvCli.Columns(0).Width = 60
                DgvCli.Columns(1).Width = 200
                DgvCli.Columns(2).Width = 100
                DgvCli.Columns(3).Width = 100

                'cambiamos nombre a columns titles
                DgvCli.Columns(0).HeaderText = "Id"
                DgvCli.Columns(1).HeaderText = "Nombre"
                DgvCli.Columns(2).HeaderText = "Teléfono"
                DgvCli.Columns(4).HeaderText = "Saldo"

                'Hacer invisibles
                DgvCli.Columns(3).Visible = False

                ' Formatear las columnas para mostrar valores monetarios
                DgvCli.Columns(4).DefaultCellStyle.Format = "C2"
                DgvCli.Enabled = True
                nuevo.Visible = True
                editar.Visible = True
                cancel.Visible = False
                guarda.Visible = False
                nuevo.Enabled = True
                editar.Enabled = True
            Else
                nuevo.Visible = True
                editar.Visible = True
                cancel.Visible = False
                guarda.Visible = False
                nuevo.Enabled = True
                ' With no customers there is nothing to edit, so only nuevo stays usable.
                editar.Enabled = False
            End If
        Catch ex As Exception
            MessageBox.Show("Error al calcular saldos: " & ex.Message)
        End Try
    End Sub
End Class
