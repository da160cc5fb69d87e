Public Class Forma
    Dim idfp As Integer

    Private Sub Forma_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Cargar()

        Me.nuevaf.Visible = True
        Me.editarf.Visible = False
        Me.guardarf.Visible = False
        Me.cancelarf.Visible = False
        Me.nuevaf.Enabled = True
        Me.editarf.Enabled = False
    End Sub

    Private Sub Cargar()
        Try
            Dim dts As DataTable = Funciones.selectdt("SELECT Id, forma, rec FROM f_pago ORDER BY Id")

            ' An empty result keeps the previous rows (or the unbound grid) on screen, because
            ' Columns(0..2) would not exist.
            If dts.Rows.Count > 0 Then
                Me.DataGridView2.DataSource = dts
                '*** Aplicar estilo personalizado al datagrid
                Dim estilo As EstiloDatagrid = New EstiloDatagrid(DataGridView2)
                '***
                Me.DataGridView2.RowsDefaultCellStyle.BackColor = Color.LightBlue
                Me.DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

                Me.DataGridView2.Columns(0).Width = 50
                Me.DataGridView2.Columns(1).Width = 150
                Me.DataGridView2.Columns(2).Width = 70

                Me.DataGridView2.Columns(0).HeaderText = "Id"
                Me.DataGridView2.Columns(1).HeaderText = "Forma de pago"
                Me.DataGridView2.Columns(2).HeaderText = "Recargo %"
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub nuevaf_Click(sender As Object, e As EventArgs) Handles nuevaf.Click
        '-----------------------------------------------------desactivamos controles
        Me.tforma.ReadOnly = False
        Me.trec.ReadOnly = False
        Me.tforma.Clear()
        Me.trec.Text = "0"
        Me.tforma.Focus()
        Me.DataGridView2.Enabled = False
        '---------------------------------------botones
        Me.nuevaf.Visible = False
        Me.editarf.Visible = False
        Me.guardarf.Visible = True
        Me.cancelarf.Visible = True
        Me.nuevaf.Enabled = False
        Me.editarf.Enabled = False
        Loginp.Val = 1
    End Sub

    Private Sub editarf_Click(sender As Object, e As EventArgs) Handles editarf.Click
        '-----------------------------------------------------desactivamos controles
        ' Ids 1 to 6 are the fixed methods the sale screens rely on: only their surcharge changes.
        Me.tforma.ReadOnly = (idfp <= 6)
        Me.trec.ReadOnly = False
        Me.trec.Focus()
        Me.DataGridView2.Enabled = False
        '---------------------------------------botones
        Me.nuevaf.Visible = False
        Me.editarf.Visible = False
        Me.guardarf.Visible = True
        Me.cancelarf.Visible = True
        Me.nuevaf.Enabled = False
        Me.editarf.Enabled = False
        Loginp.Val = 2
    End Sub

    Private Sub cancelarf_Click(sender As Object, e As EventArgs) Handles cancelarf.Click
        Limpiar()
    End Sub

    Private Sub guardarf_Click(sender As Object, e As EventArgs) Handles guardarf.Click
        Dim insfp As New Lf_pago
        Dim rec As Double

        If Me.tforma.Text.Trim = "" Then
            MsgBox("Debe ingresar la forma de pago", vbInformation, "Formas de Pago")
            Exit Sub
        End If
        ' An empty surcharge counts as 0.
        If Me.trec.Text.Trim <> "" AndAlso Not Double.TryParse(Me.trec.Text, rec) Then
            MsgBox("El recargo debe ser un número", vbInformation, "Formas de Pago")
            Exit Sub
        End If

        ' Val is 1 after Nueva and 2 after Editar.
        If Loginp.Val = 1 Then
            insfp.Insertar_fp(Me.tforma.Text.Trim, rec)
        ElseIf Loginp.Val = 2 Then
            insfp.Update_fp(idfp, Me.tforma.Text.Trim, rec)
        End If

        Cargar()
        Limpiar()
    End Sub

    Private Sub Limpiar()
        '-----------------------------------------------------activamos controles
        Me.tforma.ReadOnly = True
        Me.trec.ReadOnly = True
        Me.tforma.Clear()
        Me.trec.Clear()
        Me.DataGridView2.Enabled = True
        Me.DataGridView2.Focus()
        '---------------------------------------botones
        Me.nuevaf.Visible = True
        Me.editarf.Visible = False
        Me.guardarf.Visible = False
        Me.cancelarf.Visible = False
        Me.nuevaf.Enabled = True
        Me.editarf.Enabled = False
    End Sub

    Private Sub DataGridView2_Click(sender As Object, e As EventArgs) Handles DataGridView2.Click
        ' Clicks on an empty grid have no current row and would fail on Index.
        If Me.DataGridView2.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = Me.DataGridView2.CurrentRow.Index

        ' idfp is set only here, so Update_fp changes the row that was clicked last.
        idfp = Me.DataGridView2.Item(0, fila).Value
        Me.tforma.Text = If(IsDBNull(Me.DataGridView2.Item(1, fila).Value), "", Me.DataGridView2.Item(1, fila).Value.ToString)
        Me.trec.Text = If(IsDBNull(Me.DataGridView2.Item(2, fila).Value), "0", Me.DataGridView2.Item(2, fila).Value.ToString)

        Me.nuevaf.Visible = True
        Me.editarf.Visible = True
        Me.guardarf.Visible = False
        Me.cancelarf.Visible = False
        Me.nuevaf.Enabled = True
        Me.editarf.Enabled = True
    End Sub

End Class
