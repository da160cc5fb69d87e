' Runs a point-of-sale sale screen on a MySQL database: lines are built in the DgvVen grid, a
' payment form is chosen, the sale is saved, and the screen is reset for the next one. DgvVen's
' column positions are shared by every handler: 0 code, 1 quantity, 2 description, 3 unit price, 4
' line amount, 5 family id (0 marks a promotion), 6 weighed flag ("1" weighed, "0" counted). Lines
' come from typed codes, scale barcodes, the article search grid or two configurable free-price
' buttons. After each change, TotalLineas rebuilds totalsum and CalcularTotales recounts the
' items. A payment button then sets idfp and applies that form's surcharge, and nuevo_Click writes
' the sale, its lines, stock decrements and collections. The print-panel or finish handlers clear
' the form, while IDV stays set for ticket printing.
Imports MySql.Data.MySqlClient

Public Class Ventas
    ''' <summary>
    ''' precio, importe and can are the price, amount and quantity of the line being added or
    ''' edited. Several handlers overwrite them in turn, so they only hold meaning within the
    ''' handler that sets them.
    ''' </summary>
    Private precio As Double
    Private importe As Double
    ''' <summary>
    ''' totalsum is the sale total shown in tot. It includes the payment surcharge once a form is
    ''' chosen, and it is the amount nuevo_Click saves and collects.
    ''' </summary>
    Private totalsum As Double
    Private totven As Double
    ''' <summary>
    ''' totfp holds a surcharged total. The payment buttons set it when the rate is non-zero, and
    ''' fpvm sets it to the surcharged non-cash part of a mixed payment.
    ''' </summary>
    Private totfp As Double
    ''' <summary>
    ''' totmix is the part of a mixed payment left after the cash amount typed in pcvm.
    ''' </summary>
    Private totmix As Double
    Private totco As Double
    ''' <summary>
    ''' saldo is the chosen client's balance, and cuenta is that balance plus the sale total.
    ''' </summary>
    Private saldo As Double
    Private cuenta As Double
    Private totpro As Integer
    ''' <summary>
    ''' IDV is the sale id returned by Insertar_ven. The line, collection and ticket calls use it
    ''' after the grid has been cleared.
    ''' </summary>
    Private IDV As Integer
    ''' <summary>
    ''' valb records which free-price button is active (1 or 2), so ingpre_KeyDown checks the
    ''' matching negative-price flag.
    ''' </summary>
    Private valb As Integer
    Private dg As Integer
    Private acc As Integer
    Private cont As Integer
    Private idfam As Integer
    ''' <summary>
    ''' idfp is the payment form id. The buttons set 1 cash, 2 current account, 3 mixed and 4 to 6
    ''' the other fixed forms; DgvFp supplies ids above 6.
    ''' </summary>
    Private idfp As Integer
    Private idc As Integer
    Private cnt As Integer
    Private desc As String
    ''' <summary>
    ''' btxt, codb, desb and nb hold the button text, line code, default description and
    ''' negative-price permission of the two free-price buttons, read from Lbotones rows 1 and 2.
    ''' </summary>
    Private btxt1 As String
    Private btxt2 As String
    Private codb1 As String
    Private codb2 As String
    Private desb1 As String
    Private desb2 As String
    Private nb1 As Boolean
    Private nb2 As Boolean
    Private vue As Double
    Private ent As Double
    ''' <summary>
    ''' tas is the surcharge rate, as a percentage, of the most recently chosen payment form.
    ''' </summary>
    Private tas As Double
    Private can As Double
    Private cod As String
    Private prefijo As String
    ''' <summary>
    ''' bsClientes wraps the loaded client table, so typing in txtcli filters it in memory without a
    ''' new query.
    ''' </summary>
    Private bsClientes As New BindingSource()

    ''' <summary>
    ''' Prepares an empty sale: hides the pop-up grids and panels, lays out DgvVen, loads the two
    ''' free-price button settings and leaves the screen in code-entry mode.
    ''' </summary>
    Private Sub Ventas_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        totalsum = 0
        totpro = 0
        DvArt.Visible = False
        DgvFp.Visible = False
        Dgvcli.Visible = False
        Panelcontado.Visible = False
        Panelmixto.Visible = False
        PanelImp.Visible = False
        ' Widths and formats follow the fixed column positions the other handlers rely on.
        ' Quantity uses N3 by default, and DgvVen_CellFormatting refines it per row.
        Dim estilo As New EstiloDatagridpro(DgvVen)
        DgvVen.RowsDefaultCellStyle.BackColor = Color.LightBlue
        DgvVen.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        DgvVen.Columns(0).Width = 100
        DgvVen.Columns(1).Width = 50
        DgvVen.Columns(2).Width = 450
        DgvVen.Columns(3).Width = 150
        DgvVen.Columns(4).Width = 150
        DgvVen.Columns(3).DefaultCellStyle.Format = "C2"
        DgvVen.Columns(4).DefaultCellStyle.Format = "C2"
        DgvVen.Columns(1).DefaultCellStyle.Format = "N3"
        DgvVen.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        DgvVen.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DgvVen.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        tot.Text = totalsum.ToString("C")

        Dim lbot1 As New Lbotones()
        ' A NULL column becomes "" or False. If the row is missing, the fields keep their defaults
        ' (Nothing strings, False flags).
        Using dro As MySqlDataReader = lbot1.Selec_bot(1)
            If dro IsNot Nothing AndAlso dro.Read() Then
                btxt1 = If(IsDBNull(dro("txt")), "", dro("txt").ToString)
                codb1 = If(IsDBNull(dro("cod")), "", dro("cod").ToString)
                desb1 = If(IsDBNull(dro("des")), "", dro("des").ToString)
                nb1 = If(IsDBNull(dro("neg")), False, Convert.ToBoolean(dro("neg")))
            End If
        End Using

        Dim lbot2 As New Lbotones()
        Using dro As MySqlDataReader = lbot2.Selec_bot(2)
            If dro IsNot Nothing AndAlso dro.Read() Then
                btxt2 = If(IsDBNull(dro("txt")), "", dro("txt").ToString)
                codb2 = If(IsDBNull(dro("cod")), "", dro("cod").ToString)
                desb2 = If(IsDBNull(dro("des")), "", dro("des").ToString)
                nb2 = If(IsDBNull(dro("neg")), False, Convert.ToBoolean(dro("neg")))
            End If
        End Using
        ' The button codes and texts are also published on Loginp's shared members.
        Loginp.bt1 = codb1
        Loginp.bt2 = codb2
        Loginp.bt1t = btxt1
        Loginp.bt2t = btxt2
        varios.Text = btxt1
        rec.Text = btxt2
        ' Starts in code-entry mode: the price and description inputs are hidden and the two
        ' free-price buttons are shown.
        Ldes.Visible = False
        Lpre.Visible = False
        ingdes.Visible = False
        ingpre.Visible = False
        fpago.Visible = False
        cliente.Visible = False
        varios.Visible = True
        rec.Visible = True
        agrega.Visible = False
        cancelv.Visible = False
        Panelcli.Visible = False
        ' totpro was just set to 0, so buscarfp starts disabled until CalcularTotales counts at
        ' least one item.
        If totpro >= 1 Then
            buscarfp.Enabled = True
        Else
            buscarfp.Enabled = False
        End If
        ingcod.Focus()
        ' nuevo stays disabled until a payment form is chosen.
        nuevo.Enabled = False
        acc = 0

    End Sub

    ''' <summary>
    ''' Toggles the article search grid, filling it from articulos first.
    ''' </summary>
    Private Sub buscar_Click(sender As Object, e As EventArgs) Handles buscar.Click

        Try
            Dim sqlv As String = ""
            ' An empty search box lists every article. Otherwise descriptions are matched with
            ' LIKE on the escaped text.
            If serch.Text <> "" Then
                sqlv = "select cod, des, pvp, stock from articulos where des like '%" & MySqlHelper.EscapeString(serch.Text) & "%'"
            Else
                sqlv = "select cod, des, pvp, stock  from articulos"
            End If
            Dim dt As Data.DataTable = Funciones.selectdt(sqlv)
            If dt.Rows.Count > 0 Then
                DvArt.DataSource = dt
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
        ' The grid toggles whether or not the query found rows. A second click hides it again and
        ' restores the search icon.
        If DvArt.Visible = False Then
            DvArt.Visible = True
            buscar.Image = My.Resources.Resources.cancel
        Else
            DvArt.Visible = False
            buscar.Image = My.Resources.Resources.search
        End If

    End Sub

    ''' <summary>
    ''' Lists the additional payment forms whose name matches txtfp and toggles their grid, as
    ''' buscar_Click does for articles.
    ''' </summary>
    Private Sub buscarfp_Click(sender As Object, e As EventArgs) Handles buscarfp.Click
        fpago.Visible = False
        fpago.Clear()
        Panelcli.Visible = False
        txtfp.Visible = True
        Try
            ' Ids 1 to 6 are left out because Button3 through Button8 select them directly.
            Dim sqlv As String = "select * from f_pago where Id > 6 AND forma like '%" & MySqlHelper.EscapeString(txtfp.Text) & "%'"
            Dim dt As Data.DataTable = Funciones.selectdt(sqlv)
            If dt.Rows.Count > 0 Then
                DgvFp.DataSource = dt
                Dim estilo As New EstiloDatagrid(DgvFp)
                DgvFp.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DgvFp.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DgvFp.SelectionMode = DataGridViewSelectionMode.CellSelect
                DgvFp.Columns(1).Width = 250
                DgvFp.Columns(1).HeaderText = "Forma de Pago"
                DgvFp.Columns(1).ReadOnly = True
                ' The id (column 0) and surcharge rate (column 2) stay hidden, but DgvFp_Click
                ' still reads them.
                DgvFp.Columns(0).Visible = False
                DgvFp.Columns(2).Visible = False
            Else
                MessageBox.Show("No se encontraron coincidencias.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        If DgvFp.Visible = False Then
            DgvFp.Visible = True
            buscarfp.BackgroundImage = My.Resources.Resources.cancel
        Else
            DgvFp.Visible = False
            buscarfp.BackgroundImage = My.Resources.Resources.search
        End If
    End Sub

    ''' <summary>
    ''' With Loginp.blz = 1, Enter first tries the scale-barcode layout. Otherwise the typed code
    ''' goes straight to AgregarArticulo.
    ''' </summary>
    Private Sub ingcod_KeyDown(sender As Object, e As KeyEventArgs) Handles ingcod.KeyDown
        Dim codigo As String
        If Loginp.blz = 1 Then
            If e.KeyCode = Keys.Enter Then
                'busqueda de producto en comparcas 
                cod = ingcod.Text
                ' Scale barcode layout when the first two characters match Loginp.pre: characters
                ' 2-4 are the product code and 5-11 the weight. A code shorter than 13 characters
                ' is looked up as it stands.
                prefijo = Strings.Left(cod, 2)
                ' For example, with prefix "20", "2012300012509" gives product "123" and weight
                ' "0001250", which is 1.25 kg.
                If cod.Length >= 13 AndAlso prefijo = Loginp.pre Then
                    Dim cods As String = cod.Substring(2, 3)
                    Dim pes As String = cod.Substring(5, 7)
                    Dim esp As String = cod.Substring(12, 1)
                    Dim lart As New Larticulos()
                    Dim r As MySqlDataReader
                    r = lart.Busca_art(cods)
                    ' If the product code isn't found, no line is added and ingcod keeps its text.
                    If r.Read() Then
                        precio = r("pvp")
                        desc = r("des")
                        idfam = r("fam")
                        r.Close()
                        ' The weight digits are grams, so 1250 becomes 1.25, formatted as "1.250".
                        Dim kilosDez As Double = Convert.ToInt32(pes) / 1000
                        Dim canw As String = kilosDez.ToString("0.000")
                        can = canw
                        importe = precio * canw
                        ' The family id is taken from the article, and flag 1 marks a weighed
                        ' line. Such a line shows three decimals, can't have its quantity edited
                        ' and counts as one item.
                        DgvVen.Rows.Add(cods, can, desc, precio, importe, idfam, 1)
                        totalsum = TotalLineas()
                        tot.Text = totalsum.ToString("C")
                        CalcularTotales()
                        ingcod.Clear()
                        ingcod.Focus()
                    End If
                    r.Close()
                Else
                    codigo = ingcod.Text
                    AgregarArticulo(codigo)
                End If
            End If
        Else
            If e.KeyCode = Keys.Enter Then
                codigo = ingcod.Text
                AgregarArticulo(codigo)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches to free-price entry using button 1's settings. The hidden ingcod carries codb1 as
    ''' the line code that agrega_Click will use.
    ''' </summary>
    Private Sub varios_Click(sender As Object, e As EventArgs) Handles varios.Click
        valb = 1
        ingcod.Visible = False
        Lcod.Visible = False
        ingpre.Visible = True
        ingdes.Visible = True
        Ldes.Visible = True
        Lpre.Visible = True
        ingcod.Text = codb1
        ingdes.Text = desb1
        ' The price starts at 0, and agrega stays disabled until Enter confirms a price in ingpre.
        ingpre.Text = 0.ToString("C")
        varios.Visible = False
        rec.Visible = False
        agrega.Visible = True
        cancelv.Visible = True
        ingdes.Focus()
        agrega.Enabled = False
    End Sub

    ''' <summary>
    ''' The same free-price entry as varios_Click, using button 2's code, description and
    ''' negative-price flag.
    ''' </summary>
    Private Sub rec_Click(sender As Object, e As EventArgs) Handles rec.Click
        valb = 2
        ingcod.Visible = False
        Lcod.Visible = False
        ingpre.Visible = True
        ingdes.Visible = True
        Ldes.Visible = True
        Lpre.Visible = True
        ingcod.Text = codb2
        ingdes.Text = desb2
        ingpre.Text = 0.ToString("C")
        varios.Visible = False
        rec.Visible = False
        agrega.Visible = True
        cancelv.Visible = True
        ingdes.Focus()
        agrega.Enabled = False
    End Sub

    ''' <summary>
    ''' Enter confirms the price typed for a free-price line. When the active button's neg flag is
    ''' False, a negative price is rejected: the field resets to 0 and agrega stays disabled.
    ''' </summary>
    Private Sub ingpre_KeyDown(sender As Object, e As KeyEventArgs) Handles ingpre.KeyDown
        If e.KeyCode = Keys.Enter Then
            precio = ingpre.Text
            If valb = 1 Then
                If nb1 = False Then
                    If precio >= 0 Then
                        ingpre.Text = precio.ToString("C")
                        agrega.Enabled = True
                        agrega.Focus()
                    Else
                        ingpre.Text = 0
                        ingpre.Focus()
                        agrega.Enabled = False
                    End If
                Else
                    ' With the neg flag True, any price is accepted; for example -50 adds a line
                    ' that lowers the total.
                    ingpre.Text = precio.ToString("C")
                    agrega.Enabled = True
                    agrega.Focus()
                End If
            ElseIf valb = 2 Then
                If nb2 = False Then
                    If precio >= 0 Then
                        ingpre.Text = precio.ToString("C")
                        agrega.Enabled = True
                        agrega.Focus()
                    Else
                        ingpre.Text = 0
                        ingpre.Focus()
                        agrega.Enabled = False
                    End If
                Else
                    ingpre.Text = precio.ToString("C")
                    agrega.Enabled = True
                    agrega.Focus()
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds the confirmed free-price line, then returns to code-entry mode.
    ''' </summary>
    Private Sub agrega_Click(sender As Object, e As EventArgs) Handles agrega.Click

        can = 1
        importe = precio * can

        ' Quantity is 1, family 999 and weighed flag 0. Family 999 is not 0, so the line isn't
        ' treated as a promotion: double-clicking it shows no detail, and nuevo_Click decrements
        ' stock by the button's code.
        DgvVen.Rows.Add(ingcod.Text, can, ingdes.Text, precio, importe, 999, 0)
        ' The total is rebuilt from column 4 on every change.
        totalsum = TotalLineas()
        tot.Text = totalsum.ToString("C")

        CalcularTotales()
        Lcod.Visible = True
        Ldes.Visible = False
        Lpre.Visible = False
        ingcod.Visible = True
        ingdes.Visible = False
        ingpre.Visible = False
        ingcod.Clear()
        ingdes.Clear()
        ingpre.Clear()
        varios.Visible = True
        rec.Visible = True
        agrega.Visible = False
        cancelv.Visible = False
        ingcod.Focus()

    End Sub

    ''' <summary>
    ''' Leaves free-price entry without adding a line.
    ''' </summary>
    Private Sub cancelv_Click(sender As Object, e As EventArgs) Handles cancelv.Click
        Lcod.Visible = True
        Ldes.Visible = False
        Lpre.Visible = False
        ingcod.Visible = True
        ingdes.Visible = False
        ingpre.Visible = False
        ingcod.Clear()
        ingdes.Clear()
        ingpre.Clear()
        varios.Visible = True
        rec.Visible = True
        agrega.Visible = False
        cancelv.Visible = False
        ingcod.Focus()
    End Sub

    ''' <summary>
    ''' Copies the chosen article's code into ingcod. The user still presses Enter there to add it.
    ''' </summary>
    Private Sub DvArt_DoubleClick(sender As Object, e As EventArgs) Handles DvArt.DoubleClick
        If DvArt.CurrentRow Is Nothing Then Exit Sub
        Dim FilaSeleccionada = DvArt.CurrentRow.Index

        ingcod.Text = DvArt(0, FilaSeleccionada).Value
        ingcod.Focus()
        DvArt.Visible = False

        buscar.Image = My.Resources.Resources.search
        ' Clearing the search box means the next search lists all articles.
        serch.Clear()
    End Sub


    ''' <summary>
    ''' After any cell of the current row is edited, the amount is rebuilt from quantity times
    ''' price; for example 3 × 150 = 450. The total then returns to the plain lines' sum, without
    ''' any surcharge.
    ''' </summary>
    Private Sub DgvVen_CellEndEdit(sender As Object, e As DataGridViewCellEventArgs) Handles DgvVen.CellEndEdit
        can = Me.DgvVen.CurrentRow.Cells(1).Value
        precio = Me.DgvVen.CurrentRow.Cells(3).Value
        importe = precio * can

        Me.DgvVen.CurrentRow.Cells(4).Value = importe

        totalsum = TotalLineas()
        tot.Text = totalsum.ToString("C")
        CalcularTotales()
    End Sub


    ''' <summary>
    ''' Removing a line rebuilds the total and item count the same way as adding one.
    ''' </summary>
    Private Sub DgvVen_UserDeletedRow(sender As Object, e As DataGridViewRowEventArgs) Handles DgvVen.UserDeletedRow
        totalsum = TotalLineas()
        tot.Text = totalsum.ToString("C")
        CalcularTotales()
    End Sub

    ''' <summary>
    ''' Selects an additional payment form from the grid: its id, name and surcharge rate.
    ''' </summary>
    Private Sub DgvFp_Click(sender As Object, e As EventArgs) Handles DgvFp.Click
        If DgvFp.CurrentRow Is Nothing Then Exit Sub
        Dim FilaSeleccionada = DgvFp.CurrentRow.Index
        idfp = DgvFp(0, FilaSeleccionada).Value
        fpago.Text = DgvFp(1, FilaSeleccionada).Value
        tas = DgvFp(2, FilaSeleccionada).Value
        txtfp.Visible = False
        fpago.Visible = True
        DgvFp.Visible = False
        txtfp.Clear()
        Label15.Text = fpago.Text
        ' The surcharge is a percentage of the lines' total, so it replaces one chosen before. For
        ' example, 1000 at 10 gives 1100.
        totalsum = TotalLineas()
        totalsum = totalsum + ((totalsum * tas) / 100)
        tot.Text = totalsum.ToString("C")
        ' Choosing a form is what allows the sale to be saved.
        nuevo.Enabled = True
    End Sub

    ''' <summary>
    ''' Selects the current-account client: id from column 0, name from column 1, balance from
    ''' column 3.
    ''' </summary>
    Private Sub Dgvcli_Click(sender As Object, e As EventArgs) Handles Dgvcli.Click
        If Dgvcli.CurrentRow Is Nothing Then Exit Sub
        Dim FilaSeleccionada = Dgvcli.CurrentRow.Index
        idc = Dgvcli(0, FilaSeleccionada).Value
        cliente.Text = Dgvcli(1, FilaSeleccionada).Value
        saldo = Dgvcli(3, FilaSeleccionada).Value
        txtcli.Visible = False
        cliente.Visible = True
        Dgvcli.Visible = False
        txtcli.Clear()
        ' For example, balance 200 and total 1100 give cuenta 1300.
        cuenta = saldo + totalsum
        ' Button4 disables nuevo, so a current-account sale can only be saved after a client is
        ' picked here.
        nuevo.Enabled = True
    End Sub

    ''' <summary>
    ''' Saves the sale, its lines and stock decrements, then continues according to the payment
    ''' form.
    ''' </summary>
    Private Sub nuevo_Click(sender As Object, e As EventArgs) Handles nuevo.Click
        Dim LVen As New Lventas()


        ' A client id is kept only for current account (idfp 2). Assigning Nothing to an Integer
        ' makes it 0.
        If idfp <> 2 Then
            idc = Nothing
        End If
        ' The returned id ties together every line, collection and ticket of this sale.
        IDV = LVen.Insertar_ven(totalsum, idfp, idc)
        Try
            ' Each row with a code is saved with its first six columns. An error in one row is
            ' shown, and the loop goes on with the next row.
            For Each fila In DgvVen.Rows
                Try
                    If fila.Cells(0).Value <> Nothing Then
                        Dim lpro As New Lproductos()
                        lpro.Insertar_pro(IDV, fila.Cells(0).Value, fila.Cells(1).Value, fila.Cells(2).Value, fila.Cells(3).Value, fila.Cells(4).Value, fila.Cells(5).Value)

                        ' For a promotion, stock is taken from each component in promo: units sold
                        ' times the component's quantity per promotion. For example, 3 promotions
                        ' of 2 units each remove 6.
                        If CInt(fila.Cells(5).Value) = 0 Then 'Es promo
                            Dim dt2 As Data.DataTable = Funciones.selectdt("Select cod, can From promo where idp='" & MySqlHelper.EscapeString(CStr(fila.Cells(0).Value)) & "'")

                            For Each Fila2 As DataRow In dt2.Rows
                                Dim codComponente As String = Fila2(0).ToString
                                Dim canPorPromo As Double = Fila2(1)
                                Dim canDescontar As Double = CInt(fila.Cells(1).Value) * canPorPromo
                                Dim lart As New Larticulos()
                                lart.Update_artstkmen(codComponente, canDescontar)
                            Next
                        Else
                            ' Ordinary and weighed lines lower the article's stock by the line
                            ' quantity, for example 1.25 for a weighed line.
                            Dim lart As New Larticulos()
                            lart.Update_artstkmen(fila.Cells(0).Value, fila.Cells(1).Value)
                        End If
                    End If
                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
            Next
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try



        Dim dt As New Data.DataTable
        ' Fills the second-form list for mixed payment with ids 4 and up, leaving out cash,
        ' current account and mixed.
        dt = Funciones.selectdt("select * from f_pago where Id >=4")
        fpvm.DataSource = dt
        fpvm.DisplayMember = ("forma")
        fpvm.ValueMember = ("Id")
        fpvm.Text = "Seleccione..."

        Dim lcob As New Lventas()

        ' Cash records the full collection and opens the cash panel for the amount tendered. The
        ' main panel stays disabled until Button1 finishes the sale.
        If idfp = 1 Then
            Panel1.Enabled = False
            lcob.Insertar_cob(IDV, idfp, totalsum)
            Ltv.Text = totalsum.ToString("C")
            Panelcontado.Visible = True
            entr.Focus()
            totpro = 0
            Label3.Text = totpro
        ElseIf idfp = 2 Then
            Dim lcli As New Lclientes()
            lcob.Insertar_cob(IDV, idfp, totalsum)
            If Loginp.imp <> 0 Then
                PanelImp.Visible = True
            Else
                DgvVen.Rows.Clear()
                DgvVen.Refresh()
                nuevo.Enabled = False
                Panelcli.Visible = False
                totpro = 0
                acc = 0
                nuevo.Enabled = False
                fpago.Clear()
                cliente.Visible = False
                fpago.Visible = False
                txtcli.Clear()
                txtfp.Clear()
                txtcli.Visible = True
                txtfp.Visible = True
                Label3.Text = totpro
                ingcod.Focus()
                If totpro >= 1 Then
                    buscarfp.Enabled = True
                Else
                    buscarfp.Enabled = False
                End If
                totalsum = 0
                tot.Text = totalsum.ToString("C")
            End If
            totpro = 0
            Label3.Text = totpro
        ElseIf idfp = 3 Then
            Panel1.Enabled = False
            totven = totalsum
            Ltvm.Text = totalsum.ToString("C")
            pcvm.Text = 0.ToString("C")
            pcvm.Focus()
            Panelmixto.Visible = True
            totpro = 0
            Label3.Text = totpro
        Else
            ' The fixed forms 4 to 6 and any grid-chosen form record one collection for the total,
            ' then offer printing or reset.
            lcob.Insertar_cob(IDV, idfp, totalsum)
            If Loginp.imp <> 0 Then
                PanelImp.Visible = True
            Else

                DgvVen.Rows.Clear()
                ingcod.Focus()
                nuevo.Enabled = False
                totpro = 0
                If totpro >= 1 Then
                    buscarfp.Enabled = True
                Else
                    buscarfp.Enabled = False
                End If
                totalsum = 0
                tot.Text = totalsum.ToString("C")
                If Loginp.imp <> 0 Then
                    PanelImp.Visible = True
                End If

            End If
            totpro = 0
            Label3.Text = totpro
        End If
    End Sub

    ''' <summary>
    ''' Enter checks the tendered amount against the total shown in Ltv. For example, 2000 against
    ''' 1100 shows change of 900 and enables Button1. A smaller amount resets the field to 0 and
    ''' keeps Button1 disabled.
    ''' </summary>
    Private Sub entr_KeyDown(sender As Object, e As KeyEventArgs) Handles entr.KeyDown
        If e.KeyCode = Keys.Enter Then
            ent = entr.Text
            Dim ltotv As Double = Ltv.Text
            If ent >= ltotv Then
                vue = (ent - totalsum)
                entr.Text = ent.ToString("C")
                vuelto.Text = vue.ToString("C")
                Button1.Enabled = True
                Button1.Focus()
            Else
                Button1.Enabled = False
                entr.Text = 0.ToString()
                entr.Focus()
                entr.SelectAll()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The second form's surcharge applies only to the non-cash remainder; for example, 600 at 5
    ''' gives 630.
    ''' </summary>
    Private Sub fpvm_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles fpvm.SelectionChangeCommitted
        tas = fpagos.recargo(fpvm.SelectedValue)
        totfp = totmix + ((totmix * tas) / 100)
        totcob.Text = totfp.ToString("C")
    End Sub

    ''' <summary>
    ''' Records the mixed payment as two collections: the pcvm amount under form 1 and the
    ''' surcharged remainder under the chosen form.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim lcob As New Lventas()
        lcob.Insertar_cob(IDV, 1, pcvm.Text)
        lcob.Insertar_cob(IDV, fpvm.SelectedValue, totfp)
        If Loginp.imp <> 0 Then
            PanelImp.Visible = True
            Panelmixto.Visible = False
        Else

            DgvVen.Rows.Clear()
            totpro = 0
            ingcod.Focus()
            ' Re-enables the main panel that nuevo_Click disabled for the mixed panel.
            Panel1.Enabled = True
            nuevo.Enabled = False
            acc = 0
            If totpro >= 1 Then
                buscarfp.Enabled = True
            Else
                buscarfp.Enabled = False
            End If
            fpago.Clear()
            txtcli.Clear()
            txtfp.Clear()
            Panelmixto.Visible = False
            ingcod.Focus()
            totalsum = 0
            tot.Text = totalsum.ToString("C")
        End If

    End Sub

    ''' <summary>
    ''' Finishes a cash sale after the change is shown, either by opening the print panel or by
    ''' resetting the form.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click

        If Loginp.imp <> 0 Then
            PanelImp.Visible = True
            Panelcontado.Visible = False
        Else

            DgvVen.Rows.Clear()
            DgvVen.Refresh()
            ingcod.Focus()
            nuevo.Enabled = False
            totpro = 0
            acc = 0
            entr.Clear()
            Ltv.Text = 0
            vuelto.Text = 0
            nuevo.Enabled = False
            Panelcontado.Visible = False
            fpago.Clear()
            cliente.Visible = False
            fpago.Visible = False
            txtcli.Clear()
            txtfp.Clear()
            txtcli.Visible = True
            txtfp.Visible = True
            Label3.Text = totpro
            Panel1.Enabled = True
            ingcod.Focus()
            If totpro >= 1 Then
                buscarfp.Enabled = True
            Else
                buscarfp.Enabled = False
            End If

            totalsum = 0
            tot.Text = totalsum.ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Closes the print panel without printing and resets the form for a new sale.
    ''' </summary>
    Private Sub Bcimp_Click(sender As Object, e As EventArgs) Handles Bcimp.Click
        DgvVen.Rows.Clear()

        ingcod.Focus()

        nuevo.Enabled = False

        totpro = 0
        acc = 0
        entr.Clear()
        Ltv.Text = 0
        vuelto.Text = 0
        nuevo.Enabled = False
        Panelcontado.Visible = False
        fpago.Clear()
        cliente.Visible = False
        fpago.Visible = False
        txtcli.Clear()
        txtfp.Clear()
        txtcli.Visible = True
        txtfp.Visible = True
        Label3.Text = totpro
        Panel1.Enabled = True
        ingcod.Focus()
        If totpro >= 1 Then
            buscarfp.Enabled = True
        Else
            buscarfp.Enabled = False
        End If

        totalsum = 0
        tot.Text = totalsum.ToString("C")
        PanelImp.Visible = False
    End Sub

    ''' <summary>
    ''' Resets the form like Bcimp_Click, then prints the ticket.
    ''' </summary>
    Private Sub Bimp_Click(sender As Object, e As EventArgs) Handles Bimp.Click

        DgvVen.Rows.Clear()

        ingcod.Focus()

        nuevo.Enabled = False

        totpro = 0
        acc = 0
        entr.Clear()
        Ltv.Text = 0
        vuelto.Text = 0
        nuevo.Enabled = False
        Panelcontado.Visible = False
        fpago.Clear()
        cliente.Visible = False
        fpago.Visible = False
        txtcli.Clear()
        txtfp.Clear()
        txtcli.Visible = True
        txtfp.Visible = True
        Label3.Text = totpro
        Panel1.Enabled = True
        ingcod.Focus()
        If totpro >= 1 Then
            buscarfp.Enabled = True
        Else
            buscarfp.Enabled = False
        End If

        totalsum = 0
        tot.Text = totalsum.ToString("C")
        PanelImp.Visible = False
        ' IDV isn't touched by the reset, so it still identifies the sale just saved.
        TicketPrinter.ImprimirTicket(IDV)

    End Sub

    ''' <summary>
    ''' Loads the clients with hab=1 into bsClientes, which backs the client grid that txtcli
    ''' filters.
    ''' </summary>
    Private Sub CargarDatos()
        Try
            Dim sqlc As String = "select * from clientes Where hab=1"
            Dim dt As Data.DataTable = Funciones.selectdt(sqlc)

            bsClientes.DataSource = dt

            If dt.Rows.Count > 0 Then
                Dgvcli.DataSource = bsClientes

                Dim estilo As New EstiloDatagrid(Dgvcli)
                Dgvcli.RowsDefaultCellStyle.BackColor = Color.LightBlue
                Dgvcli.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                Dgvcli.SelectionMode = DataGridViewSelectionMode.CellSelect
                Dgvcli.Columns(1).Width = 250
                Dgvcli.Columns(1).HeaderText = "Cliente"
                Dgvcli.Columns(1).ReadOnly = True
                ' Column 3 is the balance that Dgvcli_Click reads.
                Dgvcli.Columns(3).ReadOnly = True
                Dgvcli.Columns(0).Visible = False
                Dgvcli.Columns(2).Visible = False
            Else
                MessageBox.Show("No se encontraron coincidencias.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        Finally
            ' The shared connection is closed after the query, whether or not it succeeded.
            Conect.conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Filters the loaded clients by name as the user types. Empty text removes the filter and
    ''' hides the grid.
    ''' </summary>
    Private Sub txtcli_TextChanged(sender As Object, e As EventArgs) Handles txtcli.TextChanged
        bsClientes.Filter = "nom LIKE '%" & txtcli.Text & "%'"
        If txtcli.Text = "" Then
            bsClientes.RemoveFilter()
            Dgvcli.Visible = False
        Else
            Dgvcli.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Works out the non-cash remainder of a mixed payment; for example, total 1000 with 400 in
    ''' cash leaves 600. Text that doesn't parse blanks svm and leaves totmix as it was.
    ''' </summary>
    Private Sub pcvm_TextChanged(sender As Object, e As EventArgs) Handles pcvm.TextChanged
        If pcvm.Text <> "" Then
            Dim pagoContado As Double = 0
            If Double.TryParse(pcvm.Text, pagoContado) Then
                totmix = totalsum - pagoContado
                svm.Text = totmix.ToString("C")
            Else
                svm.Text = ""
            End If
        Else
            svm.Text = ""

        End If
    End Sub
    Private Sub Button3_Click_1(sender As Object, e As EventArgs) Handles Button3.Click
        idfp = 1
        Panelcli.Visible = False
        Panelmixto.Visible = False
        nuevo.Focus()
        nuevo.Enabled = True
        Label15.Text = "Pago Contado"

        ' The total is worked out again from the lines, so a surcharge chosen before is dropped. A
        ' zero rate leaves it at that. A non-zero rate also updates totfp to the surcharged total.
        tas = fpagos.recargo(idfp)
        totalsum = TotalLineas()
        tot.Text = totfp.ToString("C")
        If tas = 0 Then
            totalsum = totalsum + ((totalsum * tas) / 100)
            tot.Text = totalsum.ToString("C")
        Else
            totfp = totalsum + ((totalsum * tas) / 100)
            totalsum = totfp
            tot.Text = totalsum.ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Current account: loads the clients and opens the client panel, and nuevo stays disabled
    ''' until Dgvcli_Click picks a client. The total is handled as in Button3.
    ''' </summary>
    Private Sub Button4_Click_1(sender As Object, e As EventArgs) Handles Button4.Click
        CargarDatos()
        idfp = 2
        Panelcli.Visible = True
        Panelmixto.Visible = False
        Panelcontado.Visible = False
        txtcli.Focus()
        nuevo.Enabled = False
        Label15.Text = "Cuenta Corriente"
        ' For example, rate 10 on lines worth 1000 makes both totfp and totalsum 1100. With rate
        ' 0, totalsum stays 1000 and totfp keeps its earlier value.
        tas = fpagos.recargo(idfp)
        totalsum = TotalLineas()
        tot.Text = totfp.ToString("C")
        If tas = 0 Then
            totalsum = totalsum + ((totalsum * tas) / 100)
            tot.Text = totalsum.ToString("C")
        Else
            totfp = totalsum + ((totalsum * tas) / 100)
            totalsum = totfp
            tot.Text = totalsum.ToString("C")
        End If

    End Sub

    ''' <summary>
    ''' Mixed payment (idfp 3). The total is rebuilt and surcharged as in Button3, and the split
    ''' happens after nuevo_Click opens the mixed panel.
    ''' </summary>
    Private Sub Button5_Click_1(sender As Object, e As EventArgs) Handles Button5.Click
        idfp = 3
        Panelcli.Visible = False
        Panelmixto.Visible = False
        Panelcontado.Visible = False
        nuevo.Focus()
        nuevo.Enabled = True
        Label15.Text = "Pago Mixto"

        tas = fpagos.recargo(idfp)
        totalsum = TotalLineas()
        tot.Text = totfp.ToString("C")
        If tas = 0 Then
            totalsum = totalsum + ((totalsum * tas) / 100)
            tot.Text = totalsum.ToString("C")
        Else
            totfp = totalsum + ((totalsum * tas) / 100)
            totalsum = totfp
            tot.Text = totalsum.ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Fixed payment form 4. The total is rebuilt from the lines with that form's surcharge, as in
    ''' Button3.
    ''' </summary>
    Private Sub Button8_Click(sender As Object, e As EventArgs) Handles Button8.Click
        idfp = 4
        Panelcli.Visible = False
        Panelmixto.Visible = False
        Panelcontado.Visible = False
        nuevo.Focus()
        nuevo.Enabled = True
        Label15.Text = "Tarjeta de Debito"
        tas = fpagos.recargo(idfp)
        totalsum = TotalLineas()
        tot.Text = totfp.ToString("C")
        If tas = 0 Then
            totalsum = totalsum + ((totalsum * tas) / 100)
            tot.Text = totalsum.ToString("C")
        Else
            totfp = totalsum + ((totalsum * tas) / 100)
            totalsum = totfp
            tot.Text = totalsum.ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Fixed payment form 5, handled like the other payment buttons.
    ''' </summary>
    Private Sub Button7_Click_1(sender As Object, e As EventArgs) Handles Button7.Click

        idfp = 5
        Panelcli.Visible = False
        Panelmixto.Visible = False
        Panelcontado.Visible = False
        nuevo.Focus()
        nuevo.Enabled = True
        Label15.Text = "Mercado Pago"

        tas = fpagos.recargo(idfp)
        totalsum = TotalLineas()
        tot.Text = totfp.ToString("C")
        If tas = 0 Then
            totalsum = totalsum + ((totalsum * tas) / 100)
            tot.Text = totalsum.ToString("C")
        Else
            totfp = totalsum + ((totalsum * tas) / 100)
            totalsum = totfp
            tot.Text = totalsum.ToString("C")
        End If
    End Sub

    ''' <summary>
    ''' Fixed payment form 6, handled like the other payment buttons.
    ''' </summary>
    Private Sub Button6_Click_1(sender As Object, e As EventArgs) Handles Button6.Click
        idfp = 6
        Panelcli.Visible = False
        Panelmixto.Visible = False
        Panelcontado.Visible = False
        nuevo.Focus()
        nuevo.Enabled = True

        Label15.Text = "Transferencia Bancaria"
        'Consulta si f.pagos tiene recargo
        tas = fpagos.recargo(idfp)
        totalsum = TotalLineas()
        tot.Text = totfp.ToString("C")
        If tas = 0 Then
            totalsum = totalsum + ((totalsum * tas) / 100)
            tot.Text = totalsum.ToString("C")
        Else
            totfp = totalsum + ((totalsum * tas) / 100)
            totalsum = totfp
            tot.Text = totalsum.ToString("C")
        End If

    End Sub

    ''' <summary>
    ''' The stock column shows three decimals in weighing mode (Loginp.blz = 1) and whole numbers
    ''' when blz is 0. For any other blz, the value is left unchanged but still marked as formatted.
    ''' </summary>
    Private Sub DvArt_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DvArt.CellFormatting
        If e.ColumnIndex = 3 AndAlso e.Value IsNot Nothing Then
            If Loginp.blz = 1 Then
                e.Value = CDbl(e.Value).ToString("N3")
            ElseIf Loginp.blz = 0 Then
                e.Value = CDbl(e.Value).ToString("N0")
            End If
            e.FormattingApplied = True
        End If
    End Sub

    ''' <summary>
    ''' A weighed line's quantity shows as, say, 1.250; a counted line's as 2.
    ''' </summary>
    Private Sub DgvVen_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles DgvVen.CellFormatting
        If e.ColumnIndex = 1 AndAlso e.Value IsNot Nothing Then
            If DgvVen.Rows(e.RowIndex).Cells(6).Value.ToString() = "1" Then
                e.Value = CDbl(e.Value).ToString("N3")
            Else
                e.Value = CDbl(e.Value).ToString("N0")
            End If
            e.FormattingApplied = True

        End If
    End Sub

    ''' <summary>
    ''' Blocks quantity editing on weighed lines, so their scale weight stays as read.
    ''' </summary>
    Private Sub DgvVen_CellBeginEdit(sender As Object, e As DataGridViewCellCancelEventArgs) Handles DgvVen.CellBeginEdit

        If e.ColumnIndex = 1 Then
            If DgvVen.Rows(e.RowIndex).Cells(6).Value.ToString() = "1" Then
                e.Cancel = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Removing the handler before adding it keeps it from being attached twice when the grid shows
    ''' the same editor TextBox again.
    ''' </summary>
    Private Sub DgvVen_EditingControlShowing(sender As Object, e As DataGridViewEditingControlShowingEventArgs) Handles DgvVen.EditingControlShowing

        If DgvVen.CurrentCell.ColumnIndex = 1 Then
            Dim txtEditor = TryCast(e.Control, TextBox)
            If txtEditor IsNot Nothing Then
                RemoveHandler txtEditor.KeyPress, AddressOf SoloEnteros_KeyPress
                AddHandler txtEditor.KeyPress, AddressOf SoloEnteros_KeyPress
            End If
        End If
    End Sub

    ''' <summary>
    ''' On counted lines, '.' and ',' are swallowed, so a typed quantity stays whole.
    ''' </summary>
    Private Sub SoloEnteros_KeyPress(sender As Object, e As KeyPressEventArgs)
        If DgvVen.CurrentRow.Cells(6).Value.ToString() = "0" Then
            If e.KeyChar = "."c OrElse e.KeyChar = ","c Then
                e.Handled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' The sum of the line amounts (column 4), before any payment surcharge. Cells with no value,
    ''' such as a new-entry row, are skipped.
    ''' </summary>
    Private Function TotalLineas() As Double
        Dim suma As Double = 0
        For Each row As DataGridViewRow In DgvVen.Rows
            If row.Cells(4).Value IsNot Nothing Then
                suma += row.Cells(4).Value
            End If
        Next
        Return suma
    End Function

    ' Función modular para contar y bloquear el botón
    Private Sub CalcularTotales()
        ' Counts items for Label3: a weighed line adds 1 and a counted line adds its quantity. For
        ' example, 3 units plus one weighed 1.25 gives 4. At least one item enables the
        ' payment-form search.
        Dim sumaTotal As Integer = 0

        For Each fila As DataGridViewRow In DgvVen.Rows
            ' The grid's new-entry row holds no line, so it is skipped.
            If Not fila.IsNewRow Then
                Dim valorCantidad = fila.Cells(1).Value
                Dim valorPesable = fila.Cells(6).Value

                If valorCantidad IsNot Nothing AndAlso valorPesable IsNot Nothing Then
                    If valorPesable.ToString() = "1" Then
                        sumaTotal += 1
                    Else
                        sumaTotal += CInt(valorCantidad)
                    End If
                End If
            End If
        Next

        Label3.Text = sumaTotal.ToString()

        If sumaTotal >= 1 Then
            buscarfp.Enabled = True
        Else
            buscarfp.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Adds an article by code, or adds one unit to a line that already has that code, then
    ''' refreshes the total and count.
    ''' </summary>
    Private Sub AgregarArticulo(codigo As Object)

        Dim lart As New Larticulos()
        Dim r As MySqlDataReader
        ' If the code isn't found, no line changes, but the total is still recomputed, which drops
        ' any surcharge.
        r = lart.Busca_art(codigo)
        If r.Read() Then
            precio = r("pvp")
            desc = r("des")
            idfam = r("fam")
            r.Close()
            cont = 0
            If Me.DgvVen.Rows.Count > 0 Then
                ' A line with the same code gets one more unit at the current price; for example,
                ' 2 at 150 becomes 3 and 450.
                For Each Fila As DataGridViewRow In DgvVen.Rows
                    If codigo = Fila.Cells(0).Value Then
                        can = Fila.Cells(1).Value + 1
                        Fila.Cells(1).Value = can
                        importe = precio * can
                        Fila.Cells(4).Value = importe
                        ingcod.Clear()
                        ' Clearing codigo stops later rows in the loop from matching, and cont = 1
                        ' stops a new row from being added.
                        codigo = ""
                        ingcod.Focus()
                        cont = 1
                    End If
                Next
                ' No matching line was found, so a new counted line (flag 0) is added with the
                ' article's family.
                If cont = 0 Then
                    can = 1
                    importe = precio * can
                    DgvVen.Rows.Add(codigo, can, desc, precio, importe, idfam, 0)
                    cont = 1
                    ingcod.Clear()
                    codigo = ""
                    ingcod.Focus()
                End If
            ElseIf Me.DgvVen.Rows.Count = 0 Then
                can = 1
                importe = precio * can
                DgvVen.Rows.Add(codigo, can, desc, precio, importe, idfam, 0)
                ingcod.Clear()
                ingcod.Focus()
            End If
        End If
        r.Close()
        totalsum = TotalLineas()
        tot.Text = totalsum.ToString("C")
        CalcularTotales()

    End Sub

    ''' <summary>
    ''' Double-clicking a promotion line (family 0) opens a panel listing its components below the
    ''' code cell. Any other line hides the panel.
    ''' </summary>
    Private Sub DgvVen_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DgvVen.CellDoubleClick
        If e.RowIndex >= 0 Then
            Dim cel_fam As Integer = Convert.ToInt32(DgvVen.Rows(e.RowIndex).Cells(5).Value.ToString())
            Dim cel_id As String = DgvVen.Rows(e.RowIndex).Cells(0).Value.ToString()
            Dim cel_des As String = DgvVen.Rows(e.RowIndex).Cells(2).Value.ToString()

            If cel_fam = 0 Then
                'Ajuste para que aparezca debajo de la celda
                Dim celRect = DgvVen.GetCellDisplayRectangle(0, e.RowIndex, True)
                ' The panel is placed in the form's coordinates: the grid's position plus the cell
                ' rectangle, shifted 20 pixels right.
                pnlDetalle.Location = New Point(DgvVen.Left + celRect.Left + 20, DgvVen.Top + celRect.Bottom)

                CargarSubDetalle(cel_id, cel_des)
                pnlDetalle.Visible = True
                pnlDetalle.BringToFront()
            Else
                pnlDetalle.Visible = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the articles and quantities that make up promotion idp by joining promo with
    ''' articulos. The grid is disabled, so it only displays them.
    ''' </summary>
    Private Sub CargarSubDetalle(idp As String, des As String)
        Label17.Text = idp & " - " & des
        Dim sqlv As String = "SELECT articulos.cod, promo.can, articulos.des FROM promo Inner Join articulos On promo.cod = articulos.cod WHERE promo.idp = '" & MySqlHelper.EscapeString(idp) & "'"
        dgvSubDetalle.DataSource = Funciones.selectdt(sqlv)

        Dim estilo As New EstiloDatagridpro(dgvSubDetalle)
        dgvSubDetalle.RowsDefaultCellStyle.BackColor = Color.LightBlue
        dgvSubDetalle.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        dgvSubDetalle.Columns(0).Width = 100
        dgvSubDetalle.Columns(1).Width = 50
        dgvSubDetalle.Columns(2).Width = 350
        dgvSubDetalle.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        dgvSubDetalle.Enabled = False
    End Sub

    ''' <summary>
    ''' Closes the promotion detail panel and unbinds its grid.
    ''' </summary>
    Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
        pnlDetalle.Visible = False
        dgvSubDetalle.DataSource = Nothing
    End Sub
End Class
