' A Windows Forms screen for searching, creating and editing articles in the Articulos table, with
' provider and family lists loaded from Proveedores and Familias. A search fills the grid, and
' clicking a row copies its columns into the edit boxes. Nuevo or editar sets acc to 1 or 2 and
' unlocks the boxes; guarda_Click then inserts or updates through Larticulos, reloads the grid and
' locks the boxes again. While the user types, TextChanged handlers chain pack cost and pack count
' into a unit cost, then apply the margin to get a suggested price. The field costo carries that
' computed unit cost from the handlers into the save.
Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Web
Imports AspNetCore.ReportingServices.RdlExpressions.ExpressionHostObjectModel

Public Class Articulo
    ''' <summary>
    ''' Edit mode read by guarda_Click: 1 inserts, 2 updates, and 0 (set by cancel_Click) saves
    ''' nothing.
    ''' </summary>
    Private acc As Integer
    Private prov As Integer
    Private fam As Integer
    Private cpack As Integer
    Private margen As Integer
    Private stock As Integer
    Private min As Integer
    Private ini As Integer
    Private aviso As Integer
    Private val As Integer
    Private sumf As Integer
    Private idf As Integer
    Private arti As String
    Private desc As String
    Private valor As String
    Private query As String
    Private cospack As Double
    ''' <summary>
    ''' Unit cost set only by CalcularCostoUnitario and read by CalcularPrecioSugerido and the save,
    ''' so it tracks whatever the cost and pack boxes last parsed to.
    ''' </summary>
    Private costo As Double
    Private pvp As Double
    Private dt As New DataTable()
    Private costoUnitario As Decimal
    Private precioSugerido As Decimal
    Private costoPack As Decimal
    Private valorParaBD As Decimal
    ''' <summary>
    ''' Binds both combos by Id and then clears the selection so the placeholder text shows. editar
    ''' stays disabled until a grid row supplies an article to edit.
    ''' </summary>
    Private Sub Articulo_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim prvs As String = "select * from Proveedores"
        Dim dta As DataTable = Funciones.selectdt(prvs)
        Cbprov.DataSource = dta
        Cbprov.ValueMember = "Id"
        Cbprov.DisplayMember = "nom"
        Cbprov.SelectedIndex = -1
        Cbprov.Text = "Seleccione..."

        Nuevo.Visible = True
        editar.Visible = True
        guarda.Visible = False
        cancel.Visible = False
        Nuevo.Enabled = True
        editar.Enabled = False
        serch.Focus()

        Dim fams As String = "select * from Familias"
        Dim dtf As DataTable = Funciones.selectdt(fams)
        CBfam.DataSource = dtf
        CBfam.ValueMember = "Id"
        CBfam.DisplayMember = "fam"
        CBfam.SelectedIndex = -1
        CBfam.Text = "Seleccione..."

    End Sub

    ''' <summary>
    ''' Copies the clicked row into the boxes using fixed column positions: 0 code, 1 family, 2
    ''' description, 3 provider, 4 pack cost, 5 pack count, 6 unit cost, 7 margin, 8 price, 9 stock,
    ''' 10 minimum, 11 initial, 12 warning flag.
    ''' </summary>
    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        If DataGridView1.CurrentRow Is Nothing Then Exit Sub
        Dim y As Integer = DataGridView1.CurrentRow.Index
        cod.Text = DataGridView1.Item(0, y).Value
        des.Text = DataGridView1.Item(2, y).Value
        Cbprov.SelectedValue = CInt(DataGridView1.Item(3, y).Value)
        CBfam.SelectedValue = CInt(DataGridView1.Item(1, y).Value)
        ' Each assignment raises that box's TextChanged, which recalculates cosu, ps and pv from
        ' the partly loaded boxes. The order therefore matters: cosu is written after cp, and pv
        ' after mar, so the stored values replace the recalculated ones.
        cosp.Text = CDbl(DataGridView1.Item(4, y).Value).ToString("C")
        cp.Text = CInt(DataGridView1.Item(5, y).Value)
        cosu.Text = CDbl(DataGridView1.Item(6, y).Value).ToString("C")
        mar.Text = CInt(DataGridView1.Item(7, y).Value)
        pv.Text = CDbl(DataGridView1.Item(8, y).Value).ToString("C")
        sin.Text = CInt(DataGridView1.Item(11, y).Value)
        sm.Text = CInt(DataGridView1.Item(10, y).Value)
        sa.Text = CInt(DataGridView1.Item(9, y).Value)
        ' The suggested price is rebuilt from the row's stored unit cost and margin, not from
        ' costo. For example, a cost of 1000 with a margin of 30 gives 1000 + 1000*30/100 = 1300.
        Dim psug As Double
        psug = CDbl(DataGridView1.Item(6, y).Value) + (CDbl(DataGridView1.Item(6, y).Value) * CInt(DataGridView1.Item(7, y).Value)) / 100
        ps.Text = psug.ToString("C")
        ' Only the value 1 checks the warning box; any other number clears it.
        If CInt(DataGridView1.Item(12, y).Value) = 1 Then
            avi.Checked = True
        Else
            avi.Checked = False
        End If
        Nuevo.Visible = True
        editar.Visible = True
        guarda.Visible = False
        cancel.Visible = False
        Nuevo.Enabled = True
        editar.Enabled = True
    End Sub

    ''' <summary>
    ''' Searches by code or description and shows matching rows. When nothing matches, it offers to
    ''' start a new article and prepares the form the same way Nuevo_Click does, except that the
    ''' combos keep their current selection.
    ''' </summary>
    Private Sub buscar_Click(sender As Object, e As EventArgs) Handles buscar.Click
        valor = serch.Text
        If String.IsNullOrWhiteSpace(serch.Text) Then
            MsgBox("Debe ingresar un texto para buscar", vbInformation, "Buscar Articulo")
            serch.Focus()
            Exit Sub
        End If
        ' Modificar la consulta para buscar por código o descripción
        query = "SELECT * FROM Articulos WHERE fam > 0 AND (cod LIKE '%" & valor.Replace("'", "''") & "%' OR des LIKE '%" & valor.Replace("'", "''") & "%')"

        Try
            Dim dta As DataTable = Funciones.selectdt(query)

            If dta.Rows.Count > 0 Then
                DataGridView1.DataSource = dta
                Dim dgvclass As New EstiloDatagrid(DataGridView1)
                DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                ' The column positions assume the 13-column Articulos layout also used by
                ' DataGridView1_Click. Only code, description, price and stock stay visible.
                DataGridView1.Columns(0).Width = 120
                DataGridView1.Columns(2).Width = 350
                DataGridView1.Columns(8).Width = 100
                DataGridView1.Columns(9).Width = 50
                DataGridView1.Columns(0).HeaderText = "Código"
                DataGridView1.Columns(2).HeaderText = "Descripción"
                DataGridView1.Columns(8).HeaderText = "PVP"
                DataGridView1.Columns(9).HeaderText = "Stock"
                DataGridView1.Columns(8).DefaultCellStyle.Format = "C2"
                DataGridView1.Columns(9).DefaultCellStyle.Format = "N0"
                DataGridView1.Columns(1).Visible = False
                DataGridView1.Columns(3).Visible = False
                DataGridView1.Columns(4).Visible = False
                DataGridView1.Columns(5).Visible = False
                DataGridView1.Columns(6).Visible = False
                DataGridView1.Columns(7).Visible = False
                DataGridView1.Columns(10).Visible = False
                DataGridView1.Columns(11).Visible = False
                DataGridView1.Columns(12).Visible = False

            Else
                If MsgBox("El Articulo no existe, Desea crear uno NUEVO", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    ' acc = 1 makes the next guarda_Click insert rather than update.
                    acc = 1
                    cod.Clear()
                    des.Clear()
                    cosp.Text = 0
                    cp.Text = 0
                    cosu.Text = 0
                    mar.Text = 0
                    ps.Text = 0
                    pv.Text = 0
                    sin.Text = 0
                    sm.Text = 0
                    sa.Text = 0
                    avi.Checked = True
                    cod.ReadOnly = False
                    des.ReadOnly = False
                    Cbprov.Enabled = True
                    CBfam.Enabled = True
                    cosp.ReadOnly = False
                    cp.ReadOnly = False
                    mar.ReadOnly = False
                    pv.ReadOnly = False
                    sin.ReadOnly = False
                    sm.ReadOnly = False
                    sa.ReadOnly = False
                    avi.Enabled = True

                    Nuevo.Visible = False
                    editar.Visible = False
                    guarda.Visible = True
                    cancel.Visible = True
                    cod.Focus()
                Else
                    serch.Clear()
                    serch.Focus()
                End If
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        DataGridView1.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears and unlocks every editable box for a new article. cosu and ps stay read-only because
    ''' they are derived from the other boxes. Setting the boxes to 0 raises their TextChanged
    ''' handlers, which recalculate the derived values from zeros.
    ''' </summary>
    Private Sub Nuevo_Click(sender As Object, e As EventArgs) Handles Nuevo.Click
        acc = 1
        cod.Clear()
        des.Clear()
        cosp.Text = 0
        cp.Text = 0
        cosu.Text = 0
        mar.Text = 0
        ps.Text = 0
        pv.Text = 0
        sin.Text = 0
        sm.Text = 0
        sa.Text = 0
        avi.Checked = True
        cod.ReadOnly = False
        des.ReadOnly = False
        Cbprov.Enabled = True
        CBfam.Enabled = True
        cosp.ReadOnly = False
        cp.ReadOnly = False
        mar.ReadOnly = False
        pv.ReadOnly = False
        sin.ReadOnly = False
        sm.ReadOnly = False
        sa.ReadOnly = False
        avi.Enabled = True

        Nuevo.Visible = False
        editar.Visible = False
        guarda.Visible = True
        cancel.Visible = True
        cod.Focus()
        Cbprov.SelectedIndex = -1
        Cbprov.Text = "Seleccione..."
        CBfam.SelectedIndex = -1
        CBfam.Text = "Seleccione..."
    End Sub

    ''' <summary>
    ''' Leaves the loaded values in place and only unlocks the boxes; acc = 2 makes the save call
    ''' Update_art keyed on whatever the code box holds.
    ''' </summary>
    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click
        acc = 2
        cod.ReadOnly = False
        des.ReadOnly = False
        Cbprov.Enabled = True
        CBfam.Enabled = True
        cosp.ReadOnly = False
        cp.ReadOnly = False
        mar.ReadOnly = False
        pv.ReadOnly = False
        sin.ReadOnly = False
        sm.ReadOnly = False
        sa.ReadOnly = False
        avi.Enabled = True

        Nuevo.Visible = False
        editar.Visible = False
        guarda.Visible = True
        cancel.Visible = True
    End Sub

    ''' <summary>
    ''' Returns the form to its idle state: empty, locked boxes, no combo selection, and editar
    ''' disabled until another row is clicked.
    ''' </summary>
    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        acc = 0
        cod.Clear()
        des.Clear()
        cosp.Text = 0
        cp.Text = 0
        cosu.Text = 0
        mar.Text = 0
        ps.Text = 0
        pv.Text = 0
        sin.Text = 0
        sm.Text = 0
        sa.Text = 0
        avi.Checked = True
        cod.ReadOnly = True
        des.ReadOnly = True
        Cbprov.Enabled = False
        CBfam.Enabled = False
        cosp.ReadOnly = True
        cp.ReadOnly = True
        mar.ReadOnly = True
        pv.ReadOnly = True
        sin.ReadOnly = True
        sm.ReadOnly = True
        sa.ReadOnly = True
        avi.Enabled = False

        Cbprov.SelectedIndex = -1
        Cbprov.Text = "Seleccione..."
        CBfam.SelectedIndex = -1
        CBfam.Text = "Seleccione..."

        Nuevo.Visible = True
        editar.Visible = True
        guarda.Visible = False
        cancel.Visible = False
        Nuevo.Enabled = True
        editar.Enabled = False
    End Sub

    ''' <summary>
    ''' cospack and pvp are read from the pack-cost and price boxes, as cosp_Leave and pv_Leave
    ''' parse them, so a clicked row saved without visiting those boxes keeps its values. costo
    ''' holds what CalcularCostoUnitario last computed. The integer fields take the box text by
    ''' implicit conversion, so non-numeric text throws.
    ''' </summary>
    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click
        arti = cod.Text
        desc = des.Text
        cospack = HelperMoneda.ParaNumero(cosp.Text)
        pvp = HelperMoneda.ParaNumero(pv.Text)
        ' SelectedValue is converted implicitly to Integer. If no provider or family is selected,
        ' it is Nothing, and the conversion gives 0 for that field.
        prov = Cbprov.SelectedValue
        fam = CBfam.SelectedValue
        cpack = cp.Text
        margen = mar.Text
        stock = sa.Text
        ini = sin.Text
        min = sm.Text
        If avi.Checked = True Then
            aviso = 1
        Else
            aviso = 0
        End If
        Dim artic As New Larticulos()
        ' With acc = 0 neither call runs, but the grid still reloads and the form still resets
        ' below.
        If acc = 1 Then
            artic.Insertar_art(arti, desc, prov, cospack, cpack, costo, margen, pvp, stock, min, ini, aviso, fam)
        ElseIf acc = 2 Then
            artic.Update_art(arti, desc, prov, cospack, cpack, costo, margen, pvp, stock, min, ini, aviso, fam)
        End If

        ' The reload reuses the current search text. An empty search matches every article with
        ' fam > 0.
        query = "SELECT * FROM Articulos WHERE fam > 0 AND (cod LIKE '%" & serch.Text.Replace("'", "''") & "%' OR des LIKE '%" & serch.Text.Replace("'", "''") & "%')"
        DataGridView1.DataSource = Nothing
        dt = Funciones.selectdt(query)
        DataGridView1.DataSource = dt

        ' Aplicar estilo al DataGridView
        Dim dgvclass As New EstiloDatagrid(DataGridView1)
        ' Cambiar colores para filas normales y alternas
        DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        ' Cambiar nombre de las columnas que queremos mantener
        DataGridView1.Columns(0).Width = 120
        DataGridView1.Columns(2).Width = 350
        DataGridView1.Columns(0).HeaderText = "Código"
        DataGridView1.Columns(2).HeaderText = "Descripción"
        ' Ocultar columnas no deseadas
        DataGridView1.Columns(1).Visible = False
        DataGridView1.Columns(3).Visible = False
        DataGridView1.Columns(4).Visible = False
        DataGridView1.Columns(5).Visible = False
        DataGridView1.Columns(6).Visible = False
        DataGridView1.Columns(7).Visible = False
        DataGridView1.Columns(10).Visible = False
        DataGridView1.Columns(11).Visible = False
        DataGridView1.Columns(12).Visible = False

        ' Aplicar formato numérico a las columnas si es necesario
        If (DataGridView1.Columns.Count > 8) Then
            Dim styleCurrency As New DataGridViewCellStyle()
            styleCurrency.Format = "C2" ' Formato de moneda
            DataGridView1.Columns(8).DefaultCellStyle = styleCurrency
            DataGridView1.Columns(8).HeaderText = "PVP" ' Cambia el título si es necesario
            DataGridView1.Columns(8).Width = 100 ' Ajusta el ancho para que se vea mejor
            DataGridView1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight ' Alineación a la derecha
        End If

        If (DataGridView1.Columns.Count > 9) Then
            Dim styleNumber As New DataGridViewCellStyle()
            styleNumber.Format = "N0"
            DataGridView1.Columns(9).DefaultCellStyle = styleNumber
            DataGridView1.Columns(9).HeaderText = "Stock" ' Cambia el título si es necesario
            DataGridView1.Columns(9).Width = 50 ' Ajusta el ancho para que se vea mejor
            DataGridView1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter ' Alineación centrada
        End If

        ' After saving, the form returns to the same idle state that cancel_Click produces.
        cod.Clear()
        des.Clear()
        cosp.Text = 0
        cp.Text = 0
        cosu.Text = 0
        mar.Text = 0
        ps.Text = 0
        pv.Text = 0
        sin.Text = 0
        sm.Text = 0
        sa.Text = 0
        avi.Checked = True
        cod.ReadOnly = True
        des.ReadOnly = True
        Cbprov.Enabled = False
        CBfam.Enabled = False
        cosp.ReadOnly = True
        cp.ReadOnly = True
        mar.ReadOnly = True
        pv.ReadOnly = True
        sin.ReadOnly = True
        sm.ReadOnly = True
        sa.ReadOnly = True
        avi.Enabled = False

        Nuevo.Visible = True
        editar.Visible = True
        guarda.Visible = False
        cancel.Visible = False
        Nuevo.Enabled = True
        editar.Enabled = False
        Cbprov.SelectedIndex = -1
        Cbprov.Text = "Seleccione..."
        CBfam.SelectedIndex = -1
        CBfam.Text = "Seleccione..."
    End Sub

    ''' <summary>
    ''' Formats the text as it is typed and then recalculates unit cost, which in turn recalculates
    ''' the suggested price and overwrites pv.
    ''' </summary>
    Private Sub cosp_TextChanged(sender As Object, e As EventArgs) Handles cosp.TextChanged
        HelperMoneda.FormatoEscribiendo(sender)
        CalcularCostoUnitario()
    End Sub

    ''' <summary>
    ''' On entry, the currency text is turned back into a plain number for editing. The "#,##0"
    ''' format rounds to a whole number, so cents are dropped from the text. This assignment raises
    ''' TextChanged and the recalculation chain.
    ''' </summary>
    Private Sub cosp_Enter(sender As Object, e As EventArgs) Handles cosp.Enter
        Dim tb = DirectCast(sender, TextBox)
        Dim numero = HelperMoneda.ParaNumero(tb.Text)
        tb.Text = numero.ToString("#,##0")
    End Sub

    ''' <summary>
    ''' Stores the parsed amount in cospack, the value guarda_Click would otherwise recompute, then
    ''' redisplays it as currency. The flag is true only while the box is rewritten.
    ''' </summary>
    Private Sub cosp_Leave(sender As Object, e As EventArgs) Handles cosp.Leave
        Dim tb = DirectCast(sender, TextBox)
        cospack = HelperMoneda.ParaNumero(tb.Text)
        HelperMoneda.CargandoDatos = True
        tb.Text = cospack.ToString("C2")
        HelperMoneda.CargandoDatos = False
    End Sub

    ''' <summary>
    ''' Pack count has no formatting of its own; any change just recalculates unit cost.
    ''' </summary>
    Private Sub cp_TextChanged(sender As Object, e As EventArgs) Handles cp.TextChanged
        CalcularCostoUnitario()
    End Sub

    Private Sub mar_TextChanged(sender As Object, e As EventArgs) Handles mar.TextChanged
        CalcularPrecioSugerido()
    End Sub

    ''' <summary>
    ''' Strips "$" and "." before parsing the pack cost. A text of "$12.000" with pack count "12"
    ''' gives 12000 / 12 = 1000, which then flows into the suggested price. If the count is zero,
    ''' negative or not an integer, cosu shows zero and no price is recalculated, but costo keeps
    ''' its previous value.
    ''' </summary>
    Private Sub CalcularCostoUnitario()
        Dim tempCosto As Decimal
        Dim tempCantidad As Integer
        Dim costoTexto = cosp.Text.Replace("$", "").Replace(".", "").Trim()

        ' Checking tempCantidad > 0 before dividing prevents a division by zero when the pack
        ' count is 0.
        If Decimal.TryParse(costoTexto, tempCosto) AndAlso Integer.TryParse(cp.Text, tempCantidad) AndAlso tempCantidad > 0 Then
            costo = tempCosto / tempCantidad
            HelperMoneda.CargandoDatos = True
            cosu.Text = costo.ToString("C2")
            HelperMoneda.CargandoDatos = False
            CalcularPrecioSugerido()
        Else
            HelperMoneda.CargandoDatos = True
            cosu.Text = 0.ToString("C2")
            HelperMoneda.CargandoDatos = False
        End If
    End Sub

    ''' <summary>
    ''' Applies the margin percentage to costo and writes the result to both ps and pv, so any price
    ''' typed earlier is replaced whenever cost, count or margin changes. For example, costo 1000
    ''' with margin "30%" gives 1300. Text that is not a number puts zero in both boxes.
    ''' </summary>
    Private Sub CalcularPrecioSugerido()
        Dim tempMargen As Decimal
        Dim margenTexto = mar.Text.Replace("%", "").Trim()

        If Decimal.TryParse(margenTexto, tempMargen) Then
            precioSugerido = costo + (costo * tempMargen / 100)
            HelperMoneda.CargandoDatos = True
            ps.Text = precioSugerido.ToString("C2")
            pv.Text = precioSugerido.ToString("C2")
            HelperMoneda.CargandoDatos = False
        Else
            ps.Text = 0.ToString("C2")
            pv.Text = 0.ToString("C2")
        End If
    End Sub

    ''' <summary>
    ''' Only formats while typing; the price does not feed any calculation until pv_Leave parses it
    ''' into pvp.
    ''' </summary>
    Private Sub pv_TextChanged(sender As Object, e As EventArgs) Handles pv.TextChanged
        HelperMoneda.FormatoEscribiendo(sender)
    End Sub

    ''' <summary>
    ''' Same round-to-whole-number conversion as cosp_Enter, so cents in the price are dropped when
    ''' the box gains focus.
    ''' </summary>
    Private Sub pv_Enter(sender As Object, e As EventArgs) Handles pv.Enter
        Dim tb = DirectCast(sender, TextBox)
        Dim numero = HelperMoneda.ParaNumero(tb.Text)
        tb.Text = numero.ToString("#,##0")
    End Sub

    ''' <summary>
    ''' Parses the typed price into pvp and redisplays it as currency. guarda_Click parses the box
    ''' again, so the saved value is whatever the box shows at save time.
    ''' </summary>
    Private Sub pv_Leave(sender As Object, e As EventArgs) Handles pv.Leave
        Dim tb = DirectCast(sender, TextBox)
        pvp = HelperMoneda.ParaNumero(tb.Text)
        HelperMoneda.CargandoDatos = True
        tb.Text = pvp.ToString("C2")
        HelperMoneda.CargandoDatos = False
    End Sub

End Class
