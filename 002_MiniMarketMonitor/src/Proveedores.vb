''' <summary>
''' A supplier maintenance form. A grid lists the rows of the proveedores table, and five text boxes
''' show or edit one supplier. Clicking a grid row copies its values into the boxes and shows the
''' edit button. Nuevo or editar unlock the boxes and set a mode flag, and guarda uses that flag to
''' insert or update through Lproveedor before reloading the grid. Both cancel and save clear and
''' lock the boxes and put the buttons back in their idle state. An update targets the id captured
''' on the last row click.
''' </summary>
Public Class Proveedores
    Dim nom, tel, con, cel, com As String
    ''' <summary>
    ''' Pending action: 1 means insert (set by Nuevo) and 2 means update (set by editar); with any
    ''' other value guarda writes nothing and only refreshes the grid.
    ''' </summary>
    Dim acc As Integer
    ''' <summary>
    ''' Id taken from column 0 of the last clicked row; Update_prov uses it to pick the record to
    ''' overwrite.
    ''' </summary>
    Dim idp As Integer
    Dim total As Double

    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click

        ' editar only becomes visible after a row click, so idp and the boxes already hold that
        ' row's values when editing starts.
        acc = 2
        Nombre.ReadOnly = False
        telfono.ReadOnly = False
        contacto.ReadOnly = False
        celular.ReadOnly = False
        comentario.ReadOnly = False

        Nombre.Focus()

        Nuevo.Visible = False
        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True

    End Sub

    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        ' Cancelling discards the typed values without touching the database; acc keeps its old
        ' value until Nuevo or editar sets it again.
        Nombre.Clear()
        telfono.Clear()
        contacto.Clear()
        celular.Clear()
        comentario.Clear()


        Nombre.ReadOnly = True
        telfono.ReadOnly = True
        contacto.ReadOnly = True
        celular.ReadOnly = True
        comentario.ReadOnly = True

        Nuevo.Visible = True
        editar.Visible = False
        cancel.Visible = False
        guarda.Visible = False

        DataGridView1.Focus()

    End Sub

    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click

        nom = Nombre.Text
        tel = telfono.Text
        con = contacto.Text
        cel = celular.Text
        com = comentario.Text

        Dim lr As New Lproveedor

        ' After Nuevo, acc is 1 and a new supplier is inserted; after editar, acc is 2 and the row
        ' with id idp is overwritten.
        If acc = 1 Then

            lr.Insertar_prov(nom, tel, con, cel, com)

        ElseIf acc = 2 Then

            lr.Update_prov(idp, nom, tel, con, cel, com)

        End If

        ' The whole table is reloaded so the grid shows the row just written; if the query returns
        ' no rows, the grid keeps its previous data source.
        Dim s As String = "select * FROM  proveedores"
        Dim dt As DataTable = selectdt(s)

        If dt.Rows.Count > 0 Then

            DataGridView1.DataSource = dt
            Dim estilo As New EstiloDatagrid(DataGridView1)
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            ' The formatting expects at least six columns in the order id, name, phone, contact,
            ' cell, comment. Columns 3 to 5 are hidden but are still read by the grid click
            ' handler.
            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 200
            DataGridView1.Columns(2).Width = 100

            DataGridView1.Columns(0).HeaderText = "Id"
            DataGridView1.Columns(1).HeaderText = "Nombre"
            DataGridView1.Columns(2).HeaderText = "Teléfono"

            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(4).Visible = False
            DataGridView1.Columns(5).Visible = False

        End If

        ' The boxes are cleared and locked after saving, whichever branch ran.
        Nombre.Clear()
        telfono.Clear()
        contacto.Clear()
        celular.Clear()
        comentario.Clear()

        Nombre.ReadOnly = True
        telfono.ReadOnly = True
        contacto.ReadOnly = True
        celular.ReadOnly = True
        comentario.ReadOnly = True

        Nuevo.Visible = True
        editar.Visible = False
        cancel.Visible = False
        guarda.Visible = False

    End Sub

    Private Sub Nuevo_Click(sender As Object, e As EventArgs) Handles Nuevo.Click

        ' Mode 1 makes the next save insert a new supplier. Clearing the boxes keeps values from a
        ' previously selected row from carrying over.
        acc = 1

        Nombre.Clear()
        telfono.Clear()
        contacto.Clear()
        celular.Clear()
        comentario.Clear()

        Nombre.ReadOnly = False
        telfono.ReadOnly = False
        contacto.ReadOnly = False
        celular.ReadOnly = False
        comentario.ReadOnly = False

        Nombre.Focus()

        Nuevo.Visible = False
        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True

    End Sub

    Private Sub Proveedores_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim s As String = "select * FROM  proveedores"
        Dim dt As DataTable = selectdt(s)

        If dt.Rows.Count > 0 Then

            DataGridView1.DataSource = dt
            Dim estilo As New EstiloDatagrid(DataGridView1)
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            DataGridView1.Columns(0).Width = 60
            DataGridView1.Columns(1).Width = 200
            DataGridView1.Columns(2).Width = 100

            DataGridView1.Columns(0).HeaderText = "Id"
            DataGridView1.Columns(1).HeaderText = "Nombre"
            DataGridView1.Columns(2).HeaderText = "Teléfono"

            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(4).Visible = False
            DataGridView1.Columns(5).Visible = False

        End If

        ' Only Nuevo is offered at start, because no row is selected yet and there is nothing to
        ' edit or save.
        Nuevo.Visible = True
        editar.Visible = False
        cancel.Visible = False
        guarda.Visible = False
    End Sub

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        ' Without this check, a click with no current row, such as on an empty grid, would fail
        ' when reading Index.
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim I As Integer = DataGridView1.CurrentRow.Index
        idp = Convert.ToInt32(DataGridView1.Item(0, I).Value)
        nom = CStr(DataGridView1.Item(1, I).Value)
        ' Columns 2 to 5 may hold DBNull, which becomes an empty string. The name in column 1 goes
        ' through CStr without that check.
        tel = If(DataGridView1.Item(2, I).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(2, I).Value))
        con = If(DataGridView1.Item(3, I).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(3, I).Value))
        cel = If(DataGridView1.Item(4, I).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(4, I).Value))
        com = If(DataGridView1.Item(5, I).Value Is DBNull.Value, "", Convert.ToString(DataGridView1.Item(5, I).Value))

        Nombre.Text = nom
        telfono.Text = tel
        contacto.Text = con
        celular.Text = cel
        comentario.Text = com

        ' editar is shown without guarda so the boxes stay read-only until the user chooses to
        ' edit.
        Nuevo.Visible = True
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False

    End Sub

End Class
