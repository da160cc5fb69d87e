' Lets a user maintain promo bundles: Dgvpro lists the articulos rows with fam 0, and the promo
' table holds each one's component articles and quantities. Typing in serch filters Dgvpro, and
' double-clicking a row loads its components into DgvVen. Components are then added by code in
' ingcod, with DvArt as a search helper, and quantities are edited in the grid. Every change to
' DgvVen recomputes totalcos and totalsum, and Calcularpvp turns totalcos plus the margin in tmar
' into a suggested price in tps. Button1 and editar set val before guarda_Click saves the header
' through Lpromo and rewrites the components from the grid, while Button2_Click deletes the promo
' held in cod.
Imports System.Globalization
Imports MySql.Data.MySqlClient


''' <summary>
''' The handlers share state through fields, not parameters: cod names the promo last loaded or
''' saved, val picks insert or update, and totalcos and totalsum hold the last totals computed from
''' DgvVen.
''' </summary>
Public Class Promos
    ''' <summary>
    ''' val selects the save mode: 0 inserts a new promo (set by Button1_Click), 1 updates one (set
    ''' by editar_Click). guarda_Click reads it.
    ''' </summary>
    Private id, ide, ido, totpro, IDV, valb, dg, cont, idfam, idfp, idc, puntosa, cmp, ser, fp, val, idp, ida As Integer
    ''' <summary>
    ''' prod receives the component rows of the promo picked in Dgvpro_DoubleClick and is only read
    ''' to fill DgvVen.
    ''' </summary>
    Public su As New DataTable, ul As New DataTable, prod As New DataTable
    ''' <summary>
    ''' dt holds the fam 0 articles behind Dgvpro. bindingSource shows its DefaultView, so the
    ''' RowFilter set in serch_TextChanged narrows the grid directly. guarda_Click and Button2_Click
    ''' replace dt with a fresh query, which drops any filter.
    ''' </summary>
    Public dt As New DataTable
    Dim bindingSource As New BindingSource
    ''' <summary>
    ''' totalcos is the sum of cost × quantity over DgvVen and totalsum the sum of its amount
    ''' column. Both are reset and rebuilt from the grid after each change, and Calcularpvp reads
    ''' totalcos.
    ''' </summary>
    Dim cos, iva, marg, PVP, par, pvs, total, costo, totalcos, totalsum, precio, importe, tcosto, can As Double
    Dim dr As MySqlDataReader
    Dim Hab, esta As Boolean
    Dim imagenCambiada As Boolean = False
    Dim query, cod, des, desc, codigo As String

    ''' <summary>
    ''' Loads the promos into Dgvpro and sets up both grids, then leaves the form in browse mode
    ''' with read-only fields and only the search box active.
    ''' </summary>
    Private Sub Promos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        query = "SELECT * From articulos Where fam=0"
        dt = Funciones.selectdt(query)

        bindingSource.DataSource = dt

        ' Dgvpro gets columns only once it is bound, so the fixed indexes 0 to 12 below are used
        ' only when the query returned rows; otherwise the grid stays unbound. Columns 6 and 7 are
        ' hidden but are still read as cost and margin in Dgvpro_DoubleClick.
        If (dt.Rows.Count > 0) Then
            Dgvpro.DataSource = bindingSource
            Dim estilo As New EstiloDatagrid(Dgvpro)
            Dgvpro.RowsDefaultCellStyle.BackColor = Color.LightBlue
            Dgvpro.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            Dgvpro.SelectionMode = DataGridViewSelectionMode.FullRowSelect
            Dgvpro.Columns(0).Width = 100
            Dgvpro.Columns(2).Width = 300
            Dgvpro.Columns(9).Width = 100
            Dgvpro.Columns(0).HeaderText = "Código"
            Dgvpro.Columns(2).HeaderText = "Descripcion"
            Dgvpro.Columns(8).HeaderText = "Precio"

            Dgvpro.Columns(8).DefaultCellStyle.Format = "C2"
            Dgvpro.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Dgvpro.Columns(1).Visible = False
            Dgvpro.Columns(3).Visible = False
            Dgvpro.Columns(4).Visible = False
            Dgvpro.Columns(5).Visible = False
            Dgvpro.Columns(6).Visible = False
            Dgvpro.Columns(7).Visible = False
            Dgvpro.Columns(9).Visible = False
            Dgvpro.Columns(10).Visible = False
            Dgvpro.Columns(11).Visible = False
            Dgvpro.Columns(12).Visible = False
        Else
            MessageBox.Show("No se encontraron coincidencias.")
        End If

        ' DgvVen is not data-bound: its five columns (code, quantity, description, cost, amount)
        ' already exist. Dgvpro_DoubleClick and ingcod_KeyDown add rows by position, so their
        ' value order must match these columns.
        Dim estiloDatagridven As New EstiloDatagrid(DgvVen)
        DgvVen.RowsDefaultCellStyle.BackColor = Color.LightBlue
        DgvVen.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

        DgvVen.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        DgvVen.Columns(0).Width = 110
        DgvVen.Columns(1).Width = 100
        DgvVen.Columns(2).Width = 350
        DgvVen.Columns(4).Width = 110
        DgvVen.Columns(0).HeaderText = "Código"
        DgvVen.Columns(1).HeaderText = "Cant"
        DgvVen.Columns(2).HeaderText = "Descripcion"
        DgvVen.Columns(4).HeaderText = "Pvp"
        DgvVen.Columns(3).DefaultCellStyle.Format = "C2"
        DgvVen.Columns(4).DefaultCellStyle.Format = "C2"
        DgvVen.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvVen.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvVen.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        ' Only quantity (1) and cost (3) stay editable; DgvVen_CellEndEdit rebuilds the amount
        ' after such an edit.
        DgvVen.Columns(0).ReadOnly = True
        DgvVen.Columns(2).ReadOnly = True
        DgvVen.Columns(4).ReadOnly = True

        ' Panel3 and the edit buttons stay off until Button1_Click or editar_Click. Dgvpro appears
        ' only once the search text matches something.
        Dgvpro.Visible = False
        tmar.ReadOnly = True
        tcod.ReadOnly = True
        tdes.ReadOnly = True
        tcos.ReadOnly = True
        tpvp.ReadOnly = True
        cancel.Visible = False
        guarda.Visible = False
        editar.Visible = False
        Button2.Visible = False
        Panel3.Enabled = False
        serch.Focus()
        DvArt.Visible = False

    End Sub

    ''' <summary>
    ''' Filters the promo list as the user types, and shows Dgvpro only while there is text and at
    ''' least one match.
    ''' </summary>
    Private Sub serch_TextChanged(sender As Object, e As EventArgs) Handles serch.TextChanged
        If dt IsNot Nothing Then
            Dim searchText As String = serch.Text.Trim()
            ' Doubling single quotes keeps the RowFilter expression valid: typing d'oro yields cod
            ' LIKE '%d''oro%' OR des LIKE '%d''oro%'.
            Dim filtro As String = $"cod LIKE '%{searchText.Replace("'", "''")}%' OR des LIKE '%{searchText.Replace("'", "''")}%'"
            dt.DefaultView.RowFilter = filtro

            ' An empty box would match every row through LIKE '%%', so the empty case is checked
            ' on its own to hide the grid.
            If String.IsNullOrEmpty(searchText) OrElse dt.DefaultView.Count = 0 Then
                Dgvpro.Visible = False
            Else
                Dgvpro.Visible = True
                Dim cantidadFilas As Integer = dt.DefaultView.Count
            End If
        End If
    End Sub


    ''' <summary>
    ''' Searches all articulos, of any family, by code or description for DvArt and toggles that
    ''' grid. The button image shows whether the next click opens or closes it.
    ''' </summary>
    Private Sub buscar_Click(sender As Object, e As EventArgs) Handles buscar.Click

        Try
            Dim consulta As String = ""
            ' Si se ingresó un texto en el TextBox, añade la cláusula WHERE a la consulta
            If Not String.IsNullOrEmpty(serchart.Text) Then
                ' EscapeString keeps quotes in the typed text from ending the SQL literal. An
                ' empty box lists every article.
                Dim textoBuscado As String = MySqlHelper.EscapeString(serchart.Text)
                consulta = "SELECT cod, des, pvp, stock FROM articulos WHERE cod LIKE '%" & textoBuscado & "%' OR des LIKE '%" & textoBuscado & "%'"
            Else
                ' Si no se ingresó ningún texto, realiza una consulta sin la cláusula WHERE
                consulta = "SELECT cod, des, pvp, stock FROM articulos"
            End If

            Dim da As DataTable = Funciones.selectdt(consulta)

            If da.Rows.Count > 0 Then
                DvArt.DataSource = da

                Dim estilo As New EstiloDatagrid(DvArt)
                DvArt.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DvArt.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

                DvArt.SelectionMode = DataGridViewSelectionMode.CellSelect
                DvArt.Columns(0).Width = 120
                DvArt.Columns(1).Width = 350
                DvArt.Columns(2).Width = 100
                DvArt.Columns(3).Width = 50
                DvArt.Columns(0).HeaderText = "Código"
                DvArt.Columns(1).HeaderText = "Descripción"
                DvArt.Columns(2).HeaderText = "PVP"
                DvArt.Columns(3).HeaderText = "Stock"
                DvArt.Columns(2).DefaultCellStyle.Format = "C2"

                DvArt.Columns(1).ReadOnly = True
                DvArt.Columns(2).ReadOnly = True
                DvArt.Columns(3).ReadOnly = True

            Else
                MessageBox.Show("No se encontraron coincidencias.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

        ' The toggle depends only on DvArt.Visible, so the query above also runs on the click that
        ' hides the grid, and an empty or failed search still flips visibility.
        If Not DvArt.Visible Then
            DvArt.Visible = True
            buscar.BackgroundImage = My.Resources.cancel
        Else
            DvArt.Visible = False
            buscar.BackgroundImage = My.Resources.search
        End If
    End Sub

    ''' <summary>
    ''' Saves the header, then replaces the component list with what DgvVen holds, and returns the
    ''' form to browse mode.
    ''' </summary>
    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click
        cod = tcod.Text
        des = tdes.Text
        ' tcos and tpvp hold currency-formatted text, so they are parsed with
        ' NumberStyles.Currency in the current culture; in en-US "$1,234.50" gives 1234.5. The
        ' margin goes through Convert.ToInt32, which throws on empty or decimal text such as
        ' "12.5".
        cos = Double.Parse(tcos.Text, NumberStyles.Currency, CultureInfo.CurrentCulture)
        marg = Convert.ToInt32(tmar.Text)
        PVP = Double.Parse(tpvp.Text, NumberStyles.Currency, CultureInfo.CurrentCulture)
        Dim ooart As New Lpromo

        ' The id returned by Insertar_promo is kept in idp, but the component rows below are
        ' written with cod, not idp.
        If val = 0 Then
            idp = Convert.ToInt32(ooart.Insertar_promo(cod, des, cos, CInt(marg), PVP))
        ElseIf val = 1 Then
            ooart.Update_promo(cod, des, cos, CInt(marg), PVP)
        End If

        ' Every component of cod is deleted first and each grid row is then inserted again, so
        ' DgvVen is the whole list. Rows removed from the grid disappear, and quantities are
        ' written as they stand.
        ooart.Delete_propromo(cod)
        For Each row As DataGridViewRow In DgvVen.Rows
            ' Verificar que la celda tenga un valor (asegurarse de que no sea la última fila vacía)
            If row.Cells(0).Value IsNot Nothing Then
                Dim codigoart As String = Convert.ToString(row.Cells(0).Value)
                ' CInt rounds ties to the nearest even integer, so a quantity of 2.5 is saved as
                ' 2, and an empty quantity throws.
                Dim cantidadv As Integer = CInt(Convert.ToString(row.Cells(1).Value))


                ooart.Insertar_propromo(cod, codigoart, cantidadv)
            End If

        Next

        ' Reloading dt makes a new or changed promo appear in Dgvpro, and rebinding the same
        ' bindingSource keeps the grid attached to it.
        query = "SELECT * From articulos Where fam=0"
        dt = Funciones.selectdt(query)

        bindingSource.DataSource = dt
        Dgvpro.DataSource = bindingSource


        Dgvpro.Visible = False
        tmar.ReadOnly = True
        tcod.ReadOnly = True
        tdes.ReadOnly = True
        tcos.ReadOnly = True
        tpvp.ReadOnly = True
        ' The header text boxes keep their values; only the component grid is emptied.
        DgvVen.Rows.Clear()
        cancel.Visible = False
        guarda.Visible = False
        editar.Visible = False
        serch.Focus()
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False

        Panel3.Enabled = False

    End Sub

    ''' <summary>
    ''' Leaves edit mode without saving or reloading. The text boxes go read-only but are enabled
    ''' again after Dgvpro_DoubleClick disabled them, DgvVen keeps whatever was added, and val is
    ''' not reset.
    ''' </summary>
    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click

        tmar.ReadOnly = True
        tcod.ReadOnly = True
        tdes.ReadOnly = True
        tcos.ReadOnly = True
        tpvp.ReadOnly = True
        tdes.Enabled = True
        tcod.Enabled = True
        tmar.Enabled = True
        tpvp.Enabled = True
        cancel.Visible = False
        guarda.Visible = False
        editar.Visible = False

        serch.Focus()
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
        Button2.Visible = False
        Panel3.Enabled = False
    End Sub

    ''' <summary>
    ''' Starts a new promo: val 0 makes guarda_Click insert. tcos and tps are disabled because their
    ''' text comes from the totals and Calcularpvp.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        val = 0
        tcod.Clear()
        tdes.Clear()
        tcos.Clear()
        tmar.Clear()
        tpvp.Clear()
        tcos.Enabled = False
        tps.Enabled = False
        tmar.ReadOnly = False
        tcod.ReadOnly = False
        tdes.ReadOnly = False
        tcos.ReadOnly = False
        tpvp.ReadOnly = False
        editar.Visible = False
        Button2.Visible = False
        cancel.Visible = True
        guarda.Visible = True
        Panel3.Enabled = True
        ingcod.Focus()

    End Sub

    ''' <summary>
    ''' Loads the promo under the cursor: header fields come from Dgvpro's columns and components
    ''' from promo joined to articulos, then the totals are rebuilt. The fields stay disabled until
    ''' editar_Click, and the edit and delete buttons are shown.
    ''' </summary>
    Private Sub Dgvpro_DoubleClick(sender As Object, e As EventArgs) Handles Dgvpro.DoubleClick
        If Dgvpro.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer = Dgvpro.CurrentRow.Index

        ' The ?. with a "" fallback keeps code and description usable when a cell is empty; the
        ' numeric columns are converted directly.
        cod = If(Dgvpro(0, index).Value?.ToString(), "")
        des = If(Dgvpro(2, index).Value?.ToString(), "")
        cos = Convert.ToDouble(Dgvpro(6, index).Value)
        marg = Convert.ToInt32(Dgvpro(7, index).Value)
        PVP = Convert.ToDouble(Dgvpro(8, index).Value)

        tcod.Text = cod.ToString()
        tdes.Text = des.ToString()
        tcos.Text = cos.ToString("C")
        ' Setting tmar.Text raises tmar_TextChanged, so Calcularpvp runs here with the totalcos
        ' left from before, ahead of the recompute further down.
        tmar.Text = marg.ToString()
        tpvp.Text = PVP.ToString("C")

        tcod.Enabled = False
        tdes.Enabled = False
        tcos.Enabled = False
        tmar.Enabled = False
        tpvp.Enabled = False

        ' promo.idp holds the promo's code, promo.cod each component article's code and can its
        ' quantity; the join adds that article's description, cost and price.
        Dim selectop As String = "SELECT articulos.cod AS cod_art, articulos.des, articulos.costo, articulos.pvp, promo.cod AS cod_promo, promo.idp, promo.can FROM promo Inner Join articulos On promo.cod = articulos.cod WHERE promo.idp= '" & MySqlHelper.EscapeString(cod) & "'"
        prod = Funciones.selectdt(selectop)

        ' Clearing first keeps the components of a previously loaded promo out of this one.
        DgvVen.Rows.Clear()


        ' Recorrer el DataTable y agregar filas al DataGridView
        For Each row As DataRow In prod.Rows
            ' Values go in the same order as the DgvVen columns. Column 4 gets the article's pvp
            ' times the quantity, as ingcod_KeyDown gives it.
            DgvVen.Rows.Add(row("cod_art"), row("can"), row("des"), row("costo"), row("pvp") * row("can"))
        Next

        ' The same totals loop appears in ingcod_KeyDown, DgvVen_CellEndEdit and
        ' DgvVen_RowsRemoved. Rows with no code, such as the grid's empty last row, are skipped.
        totalsum = 0
        totalcos = 0

        For Each row2 As DataGridViewRow In DgvVen.Rows
            If row2.Cells(0).Value IsNot Nothing Then
                ' Cost is multiplied by quantity here, while column 4 already holds the amount. With
                ' cost 1.50 × 4 plus 2.00 × 1, totalcos is 8.00.
                totalcos += Convert.ToDouble(row2.Cells(3).Value) * Convert.ToInt32(row2.Cells(1).Value)
                totalsum += Convert.ToDouble(row2.Cells(4).Value)
            End If

        Next
        ' tcos now shows the computed component cost instead of the stored cost shown a few steps
        ' earlier. Label11 shows the sum of the component amounts.
        tcos.Text = totalcos.ToString("C")
        Label11.Text = totalsum.ToString("C")
        Dgvpro.Visible = False
        cancel.Visible = False
        guarda.Visible = False
        editar.Visible = True
        Button2.Visible = True

    End Sub

    ''' <summary>
    ''' On Enter, looks up the typed code and adds it to DgvVen at quantity 1, or, if the code is
    ''' already listed, raises that row's quantity by one. Totals are recomputed either way.
    ''' </summary>
    Private Sub ingcod_KeyDown(sender As Object, e As KeyEventArgs) Handles ingcod.KeyDown
        If e.KeyCode = Keys.Enter Then
            Dim codal As String = ingcod.Text
            Dim Ooart As New Larticulos
            Dim dr As MySqlDataReader = Ooart.Busca_art(codal)


            ' The reader is closed as soon as price, cost and description are copied, before the
            ' grid is touched.
            If dr.Read Then
                can = 0
                precio = 0
                costo = 0
                importe = 0
                precio = dr("pvp")
                costo = dr("costo")
                desc = dr("des")
                dr.Close()
                cont = 0

                If DgvVen.Rows.Count > 0 Then
                    For Each row As DataGridViewRow In DgvVen.Rows
                        ' Each row with the same code is bumped, and cont records that a match was
                        ' found. The amount is price × new quantity: a row at 2 with pvp 2.50
                        ' becomes 3 and 7.50.
                        If codal = row.Cells(0).Value Then
                            can = row.Cells(1).Value + 1
                            row.Cells(1).Value = can
                            importe = precio * can
                            row.Cells(4).Value = importe
                            ingcod.Clear()
                            codigo = ""
                            ingcod.Focus()
                            cont = 1
                        End If
                    Next
                    ' cont = 0 means no row matched, so a new row at quantity 1 is appended with
                    ' the article's cost in column 3 and its price as the amount.
                    If cont = 0 Then
                        can = 1
                        importe = precio * can
                        DgvVen.Rows.Add(codal, can, desc, costo, importe)
                        cont = 1
                        ingcod.Clear()
                        codigo = ""
                        ingcod.Focus()
                    End If
                ElseIf DgvVen.Rows.Count = 0 Then
                    can = 1
                    importe = precio * can
                    DgvVen.Rows.Add(codal, can, desc, costo, importe)
                    ingcod.Clear()
                    ingcod.Focus()
                End If
            Else
                MessageBox.Show("No se encontraron coincidencias.")
            End If

            ' This also runs when the code was not found, which leaves the totals as they were.
            totalsum = 0
            totalcos = 0
            For Each row2 As DataGridViewRow In DgvVen.Rows
                If row2.Cells(0).Value IsNot Nothing Then
                    totalcos += Convert.ToDouble(row2.Cells(3).Value) * Convert.ToInt32(row2.Cells(1).Value)
                    totalsum += Convert.ToDouble(row2.Cells(4).Value)

                End If

            Next
            tcos.Text = totalcos.ToString("C")
            Label11.Text = totalsum.ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Enters edit mode for the loaded promo: val 1 makes guarda_Click update. The fields
    ''' Dgvpro_DoubleClick disabled are enabled again, apart from tcos.
    ''' </summary>
    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click
        val = 1
        tmar.ReadOnly = False
        tcos.ReadOnly = False
        tpvp.ReadOnly = False
        tcod.ReadOnly = False
        tdes.ReadOnly = False
        tdes.Enabled = True
        tcod.Enabled = True
        tmar.Enabled = True
        tpvp.Enabled = True
        tps.Enabled = False
        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True
        Button2.Visible = False
        Panel3.Enabled = True
        ingcod.Focus()

    End Sub

    ''' <summary>
    ''' Copies the chosen article's code into ingcod, where the user still presses Enter to add it.
    ''' Hiding DvArt and resetting the icon keep buscar_Click's toggle in step, and clearing serch
    ''' also hides Dgvpro through serch_TextChanged.
    ''' </summary>
    Private Sub DvArt_DoubleClick(sender As Object, e As EventArgs) Handles DvArt.DoubleClick
        If DvArt.CurrentRow Is Nothing Then Exit Sub
        Dim index As Integer = DvArt.CurrentRow.Index
        ingcod.Text = DvArt(0, index).Value.ToString()
        ingcod.Focus()
        DvArt.Visible = False
        buscar.BackgroundImage = My.Resources.search
        serch.Clear()

    End Sub

    Private Sub tmar_TextChanged(sender As Object, e As EventArgs) Handles tmar.TextChanged
        ' Calcular el precio de venta cuando el margen cambie
        Calcularpvp()

    End Sub
    ''' <summary>
    ''' The suggested price is totalcos raised by the margin percentage: totalcos 8.00 with margin
    ''' 25 gives 10.00. It only fills tps, and guarda_Click saves tpvp, so the suggestion is not
    ''' stored by itself.
    ''' </summary>
    Private Sub Calcularpvp()

        ' Obtener el margen ingresado por el usuario
        Dim porcentaje As Double
        If Double.TryParse(tmar.Text, porcentaje) Then

            ' Calcular el precio de venta
            Dim precioVenta As Double = totalcos + (totalcos * porcentaje / 100)
            ' Text that does not parse as a number in the current culture, including an empty box,
            ' blanks tps.
            tps.Text = precioVenta.ToString("C")
        Else
            tps.Text = ""
        End If
    End Sub


    Private Sub DgvVen_KeyDown(sender As Object, e As KeyEventArgs) Handles DgvVen.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DgvVen.CurrentRow IsNot Nothing Then ' Suprimir (Supr)
            Dim result As DialogResult = MessageBox.Show("¿Está seguro que desea eliminar este producto?", "Confirmar", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

            ' Nothing is deleted from promo here: the grid removes the row itself, and guarda_Click
            ' rewrites the promo's components from the grid.
        End If
    End Sub


    ''' <summary>
    ''' On entering tpvp, the currency text becomes a plain number with group separators and no
    ''' decimals, ready for typing; in en-US 1234.75 shows as 1,235.
    ''' </summary>
    Private Sub tpvp_Enter(sender As Object, e As EventArgs) Handles tpvp.Enter
        Dim textboxActual As TextBox = DirectCast(sender, TextBox)
        textboxActual.Text = HelperMoneda.ParaNumero(textboxActual.Text).ToString("#,##0")
    End Sub

    ''' <summary>
    ''' Leaving tpvp stores the number in PVP and shows it again as currency with two decimals.
    ''' </summary>
    Private Sub tpvp_Leave(sender As Object, e As EventArgs) Handles tpvp.Leave
        Dim textboxActual As TextBox = DirectCast(sender, TextBox)
        PVP = Convert.ToDouble(HelperMoneda.ParaNumero(textboxActual.Text))
        ' Writing Text raises tpvp_TextChanged and so HelperMoneda.FormatoEscribiendo.
        ' CargandoDatos is True only during that write and is reset right after, so later typing
        ' runs with it False.
        HelperMoneda.CargandoDatos = True
        textboxActual.Text = PVP.ToString("C2")
        HelperMoneda.CargandoDatos = False
    End Sub

    ''' <summary>
    ''' Each change to the text, typed or set in code, goes through HelperMoneda.FormatoEscribiendo.
    ''' </summary>
    Private Sub tpvp_TextChanged(sender As Object, e As EventArgs) Handles tpvp.TextChanged
        Dim textboxActual As TextBox = DirectCast(sender, TextBox)
        HelperMoneda.FormatoEscribiendo(textboxActual)
    End Sub

    ''' <summary>
    ''' Deletes the loaded promo after confirmation, then reloads the list and resets the form to
    ''' browse mode.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click

        Dim result As DialogResult = MessageBox.Show("¿Está seguro que desea eliminar esta Promo?", "Confirmar eliminación", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If result = DialogResult.Yes Then
            Dim ooart As New Lpromo
            ' Components are removed before the header, both by cod. Button2 is shown only by
            ' Dgvpro_DoubleClick, so cod holds the promo loaded there.
            ooart.Delete_propromo(cod)
            ooart.Del_promo(cod)

            query = "SELECT * From articulos Where fam=0"
            dt = Funciones.selectdt(query)

            bindingSource.DataSource = dt

            ' Repeats the Promos_Load grid setup, including the binding for the case where Load
            ' found no rows, so a column layout change must be made in both places.
            If (dt.Rows.Count > 0) Then
                Dgvpro.DataSource = bindingSource
                Dim estilo As New EstiloDatagrid(Dgvpro)
                Dgvpro.RowsDefaultCellStyle.BackColor = Color.LightBlue
                Dgvpro.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Dgvpro.SelectionMode = DataGridViewSelectionMode.FullRowSelect
                Dgvpro.Columns(0).Width = 100
                Dgvpro.Columns(2).Width = 300
                Dgvpro.Columns(9).Width = 100
                Dgvpro.Columns(0).HeaderText = "Código"
                Dgvpro.Columns(2).HeaderText = "Descripcion"
                Dgvpro.Columns(8).HeaderText = "Precio"

                Dgvpro.Columns(8).DefaultCellStyle.Format = "C2"
                Dgvpro.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                Dgvpro.Columns(1).Visible = False
                Dgvpro.Columns(3).Visible = False
                Dgvpro.Columns(4).Visible = False
                Dgvpro.Columns(5).Visible = False
                Dgvpro.Columns(6).Visible = False
                Dgvpro.Columns(7).Visible = False
                Dgvpro.Columns(9).Visible = False
                Dgvpro.Columns(10).Visible = False
                Dgvpro.Columns(11).Visible = False
                Dgvpro.Columns(12).Visible = False
            Else
                MessageBox.Show("No se encontraron coincidencias.")
            End If

            tmar.ReadOnly = True
            tcod.ReadOnly = True
            tdes.ReadOnly = True
            tcos.ReadOnly = True
            tpvp.ReadOnly = True
            tdes.Enabled = True
            tcod.Enabled = True
            tmar.Enabled = True
            tpvp.Enabled = True
            cancel.Visible = False
            guarda.Visible = False
            editar.Visible = False

            serch.Focus()
            editar.Visible = True
            cancel.Visible = False
            guarda.Visible = False
            Button2.Visible = False
            DgvVen.Rows.Clear()
            Panel3.Enabled = False
            ' Clearing serch runs serch_TextChanged against the new dt, which hides Dgvpro.
            serch.Clear()
            serch.Focus()
        End If

    End Sub

    ''' <summary>
    ''' After any cell edit in DgvVen, the row's amount is rebuilt from the article's price from
    ''' Dpromo.precio_art times the quantity (3.20 × 5 = 16.00), and both totals are recomputed. An
    ''' edited cost in column 3 changes totalcos but not the amount.
    ''' </summary>
    Private Sub DgvVen_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvVen.CellEndEdit
        can = 0
        importe = 0
        Dim codal As String = DgvVen.CurrentRow.Cells(0).Value
        ' Quantity is read as a Double here, so a fractional entry is priced exactly, though
        ' guarda_Click later saves it through CInt.
        can = Convert.ToDouble(DgvVen.CurrentRow.Cells(1).Value)

        Dim ooart As New Dpromo
        Dim precio As Double = ooart.precio_art(codal)

        importe = precio * can

        DgvVen.CurrentRow.Cells(4).Value = importe

        totalsum = 0
        totalcos = 0
        For Each row2 As DataGridViewRow In DgvVen.Rows
            If row2.Cells(0).Value IsNot Nothing Then
                totalcos += Convert.ToDouble(row2.Cells(3).Value) * Convert.ToDouble(row2.Cells(1).Value)
                totalsum += Convert.ToDouble(row2.Cells(4).Value)
            End If

        Next
        tcos.Text = totalcos.ToString("C")
        Label11.Text = totalsum.ToString("C")
    End Sub

    Private Sub DgvVen_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DgvVen.RowsRemoved
        ' Runs after the grid has removed the row, so the totals cover only the remaining rows.
        ' RowsRemoved, not UserDeletedRow: Mono's grid removes a row on Delete without raising that.
        totalcos = 0
        totalsum = 0
        For Each row2 As DataGridViewRow In DgvVen.Rows
            If row2.Cells(0).Value IsNot Nothing Then
                totalcos += Convert.ToDouble(row2.Cells(3).Value) * Convert.ToDouble(row2.Cells(1).Value)
                totalsum += Convert.ToDouble(row2.Cells(4).Value)
            End If

        Next
        tcos.Text = totalcos.ToString("C")
        Label11.Text = totalsum.ToString("C")

    End Sub
End Class
