' A form that lists product families in a grid and lets the user add a new family or edit a
' selected one. Loginp.Val is a shared mode flag: nuevaf_Click sets it to 1 (insert) and
' editarf_Click sets it to 2 (update). guardarf_Click reads that flag and calls Lfamilia, then
' reloads the grid. Clicking a grid row loads its Id into idf and its values into the inputs, so a
' row must be clicked before editing is possible.
Imports System.Data.OleDb
Public Class Familias
    ''' <summary>
    ''' sumf holds the checkbox state as 0 or 1 for the save call, and idf holds the Id of the last
    ''' clicked row, which guardarf_Click passes when updating.
    ''' </summary>
    Dim sumf As Integer
    Dim idf As Integer

    Private Sub Familias_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim fecha = Loginp.fechalog & " " & Loginp.horalog
        Try
            Dim SQL = "SELECT * from Familias"
            Dim dts As New DataTable

            dts = Funciones.selectdt(SQL)

            ' With no rows the grid gets no data source and the column setup is skipped, since
            ' Columns(0) to Columns(2) would not exist.
            If dts.Rows.Count > 0 Then
                Me.DataGridView2.DataSource = dts
                '*** Aplicar estilo personalizado al datagrid
                Dim estilo As EstiloDatagrid = New EstiloDatagrid(DataGridView2)
                '***
                Me.DataGridView2.RowsDefaultCellStyle.BackColor = Color.LightBlue
                Me.DataGridView2.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

                Me.DataGridView2.Columns(0).Width = 80
                Me.DataGridView2.Columns(1).Width = 170

                Me.DataGridView2.Columns(0).HeaderText = "Id"
                Me.DataGridView2.Columns(1).HeaderText = "Familia"
                ' The third column holds the 0/1 flag, which the cont checkbox shows instead.
                Me.DataGridView2.Columns(2).Visible = False

            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' The form opens in browse state, where only nuevaf is usable.
        Me.nuevaf.Visible = True
        Me.editarf.Visible = False
        Me.guardarf.Visible = False
        Me.cancelarf.Visible = False
        Me.nuevaf.Enabled = True
        Me.editarf.Enabled = False
    End Sub

    Private Sub nuevaf_Click(sender As Object, e As EventArgs) Handles nuevaf.Click
        '-----------------------------------------------------desactivamos controles
        Me.familia.ReadOnly = False
        Me.familia.Clear()
        Me.familia.Focus()
        Me.DataGridView2.Enabled = False
        '---------------------------------------botones
        Me.nuevaf.Visible = False
        Me.editarf.Visible = False
        Me.guardarf.Visible = True
        Me.cancelarf.Visible = True
        Me.nuevaf.Enabled = False
        Me.editarf.Enabled = False
        Me.cont.Enabled = True
        ' guardarf_Click reads this flag, and 1 makes it insert a new family.
        Loginp.Val = 1
    End Sub

    Private Sub editarf_Click(sender As Object, e As EventArgs) Handles editarf.Click
        '-----------------------------------------------------desactivamos controles
        Me.familia.ReadOnly = False
        Me.familia.Focus()
        Me.DataGridView2.Enabled = False
        '---------------------------------------botones
        Me.nuevaf.Visible = False
        Me.editarf.Visible = False
        Me.guardarf.Visible = True
        Me.cancelarf.Visible = True
        Me.nuevaf.Enabled = False
        Me.editarf.Enabled = False
        Me.cont.Enabled = True
        ' A value of 2 makes guardarf_Click update the row idf, using the text the grid click
        ' loaded into familia.
        Loginp.Val = 2
    End Sub


    Private Sub cancelarf_Click(sender As Object, e As EventArgs) Handles cancelarf.Click
        '-----------------------------------------------------aactivamos controles
        Me.familia.ReadOnly = True
        Me.familia.Clear()
        Me.DataGridView2.Enabled = True
        Me.DataGridView2.Focus()
        '---------------------------------------botones
        Me.nuevaf.Visible = True
        Me.editarf.Visible = False
        Me.guardarf.Visible = False
        Me.cancelarf.Visible = False
        Me.nuevaf.Enabled = True
        Me.editarf.Enabled = False
        ' Loginp.Val is not reset here, but nuevaf or editarf overwrite it before guardarf can be
        ' shown again.
        Me.cont.Enabled = False
    End Sub

    Private Sub guardarf_Click(sender As Object, e As EventArgs) Handles guardarf.Click
        Dim lfam As New Lfamilia

        ' A checked box saves the family with 1 and an unchecked box saves it with 0.
        If Me.cont.Checked Then
            sumf = 1
        ElseIf Me.cont.Checked = False Then
            sumf = 0
        End If

        ' If Loginp.Val is neither 1 nor 2, nothing is saved, but the grid is still reloaded and
        ' the form still returns to browse state.
        If Loginp.Val = 1 Then
            lfam.Insertar_fam(Me.familia.Text, sumf)
        ElseIf Loginp.Val = 2 Then
            lfam.Update_fam(idf, Me.familia.Text, sumf)
        End If

        Dim sqlp = "select * from Familias"
        Dim dtsp As New DataTable

        dtsp = Funciones.selectdt(sqlp)

        ' The reload shows the saved change, while an empty result leaves the previous data source
        ' in place.
        If dtsp.Rows.Count > 0 Then
            Me.DataGridView2.DataSource = dtsp
        End If


        Me.familia.ReadOnly = True
        Me.familia.Clear()
        Me.DataGridView2.Enabled = True
        Me.DataGridView2.Focus()
        '---------------------------------------botones
        Me.nuevaf.Visible = True
        Me.editarf.Visible = False
        Me.guardarf.Visible = False
        Me.cancelarf.Visible = False
        Me.nuevaf.Enabled = True
        Me.editarf.Enabled = False
        Me.cont.Enabled = False
    End Sub

    Private Sub DataGridView2_Click(sender As Object, e As EventArgs) Handles DataGridView2.Click
        If Me.DataGridView2.CurrentRow Is Nothing Then Exit Sub
        Dim fila As Integer = Me.DataGridView2.CurrentRow.Index

        ' Column 0 is read without a DBNull check, while columns 1 and 2 fall back to "" and 0.
        idf = Me.DataGridView2.Item(0, fila).Value
        Me.familia.Text = If(IsDBNull(Me.DataGridView2.Item(1, fila).Value), "", Me.DataGridView2.Item(1, fila).Value.ToString)

        Dim suma As Integer = If(IsDBNull(Me.DataGridView2.Item(2, fila).Value), 0, Me.DataGridView2.Item(2, fila).Value)

        ' Only an exact 1 checks the box, so 0 or a value such as 2 leaves it unchecked.
        If suma = 1 Then
            Me.cont.Checked = True
        Else : Me.cont.Checked = False
        End If


        ' Selecting a row is the only place editarf becomes visible and enabled, so it is the only
        ' way into edit mode.
        Me.nuevaf.Visible = True
        Me.editarf.Visible = True
        Me.guardarf.Visible = False
        Me.cancelarf.Visible = False
        Me.nuevaf.Enabled = True
        Me.editarf.Enabled = True
    End Sub

End Class
