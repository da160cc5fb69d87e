' A stock-entry form. Pressing Enter in the code box looks the product up through
' Larticulos.Busca_art and fills the description, cost, units-per-pack and price fields. Enter
' then moves focus through quantity, pack cost, units per pack (which recomputes unit cost and
' suggested price), price and the add button, which appends a grid row. The ingreso button sends
' each grid row to Larticulos.Update_artstkmas. The handlers share the private fields, and the add
' button reads them, so each value reflects whichever handler wrote it last.
Imports MySql.Data.MySqlClient
Public Class Ingstock
    ''' <summary>
    ''' By their use below: pp is pack cost, pu is unit cost, ps is suggested price and pv is
    ''' selling price.
    ''' </summary>
    Private pu, ps, pp, pv As Double
    Private des, arti As String
    Private cant, cp, mar, sta As Integer

    Private Sub Ingstock_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim estilo As New EstiloDatagridpro(DataGridView1)
        Me.DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
        Me.DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        ' Column indices follow the row layout built in agregar_Click: 0 code, 1 quantity, 2
        ' description, and 6 the selling price, shown as currency.
        Me.DataGridView1.Columns(0).Width = 120
        Me.DataGridView1.Columns(1).Width = 80
        Me.DataGridView1.Columns(2).Width = 350
        Me.DataGridView1.Columns(6).Width = 120
        Me.DataGridView1.Columns(6).DefaultCellStyle.Format = "C2"
        Me.DataGridView1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Me.DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
        Me.codigo.Focus()


    End Sub

    Private Sub agregar_Click(sender As Object, e As EventArgs) Handles agregar.Click
        ' Cell order is code, quantity, description, pack cost, units per pack, unit cost, price,
        ' stock. Most numbers come from the fields, not the text boxes, and CInt throws on
        ' non-numeric quantity text.
        DataGridView1.Rows.Add(codigo.Text, CInt(cantidad.Text), descri.Text, pp, CInt(cantp.Text), pu, pv, sta)
        codigo.Clear()
        descri.Clear()
        cantidad.Clear()
        cosp.Clear()
        cantp.Clear()
        cosuni.Clear()
        psug.Clear()
        precio.Clear()

        ' The next entry starts at one unit and one unit per pack.
        cantidad.Text = 1
        cosp.Text = 0
        cantp.Text = 1
        cosuni.Text = 0
        psug.Text = 0
        precio.Text = 0
        codigo.Focus()
    End Sub

    Private Sub ingreso_Click(sender As Object, e As EventArgs) Handles ingreso.Click
        Dim contador As Integer = 0
        ' A stored row leaves the grid; one that fails stays there, and the user is told.
        For Each dgr As DataGridViewRow In DataGridView1.Rows.Cast(Of DataGridViewRow).ToList()
            If dgr.Cells(0).Value IsNot Nothing Then ' Verificar si la celda tiene un valor antes de procesarla
                Try
                    ' Cells 2 (description) and 7 (stock) are not read, so they never reach the
                    ' update call.
                    arti = dgr.Cells(0).Value
                    cant = dgr.Cells(1).Value
                    pp = dgr.Cells(3).Value
                    cp = dgr.Cells(4).Value
                    pu = dgr.Cells(5).Value
                    pv = dgr.Cells(6).Value
                    ' The entered quantity is added to the stock stored now. For example, 40 in
                    ' stock and 12 entered gives 52.
                    Dim ar As New Larticulos
                    If ar.Update_artstkmas(arti, pp, cp, pu, pv, cant) Then
                        contador += 1
                        DataGridView1.Rows.Remove(dgr)
                    Else
                        MsgBox("Error al ingresar el stock de " & arti, MsgBoxStyle.Critical)
                    End If
                Catch ex As Exception
                    MsgBox("Error al ingresar el stock de " & arti & ": " & ex.Message, MsgBoxStyle.Critical)
                End Try
            End If
        Next
        ' Failures are already reported row by row, so the summary appears only when at least one
        ' row was stored.
        If contador > 0 Then
            MsgBox("Los Stock se han Modificado con EXITO")
        End If
        codigo.Focus()

    End Sub
    Private Sub codigo_KeyDown(sender As Object, e As KeyEventArgs) Handles codigo.KeyDown
        If e.KeyCode = Keys.Enter Then
            arti = codigo.Text
            Dim art As New Larticulos
            Dim dr As MySqlDataReader = art.Busca_art(arti)
            ' When no product matches, the fields are emptied, with one unit per pack.
            If dr.Read Then
                des = dr("des")
                pp = dr("costo_p")
                cp = dr("can_pack")
                pu = dr("costo")
                pv = dr("pvp")
                mar = dr("margen")
                sta = dr("stock")
            Else
                des = ""
                pp = 0
                cp = 1
                pu = 0
                pv = 0
                mar = 0
                sta = 0
            End If
            ' The reader is closed before the fields are filled and before any other lookup.
            dr.Close()
            descri.Text = des
            cosp.Text = pp.ToString("C")
            cantp.Text = CStr(cp)
            cosuni.Text = pu.ToString("C")

            ' The suggested price is the unit cost plus the margin percent; with pack cost 1200,
            ' 12 per pack and a 25 margin, that is 100 + 25 = 125.
            ps = pp / cp + (pp / cp * mar / 100)
            psug.Text = ps.ToString("C")
            precio.Text = pv.ToString("C")
            cantidad.Focus()
        End If
    End Sub

    Private Sub cantidad_KeyDown(sender As Object, e As KeyEventArgs) Handles cantidad.KeyDown
        If e.KeyCode = Keys.Enter Then
            cosp.Focus()
        End If
    End Sub
    Private Sub cosp_KeyDown(sender As Object, e As KeyEventArgs) Handles cosp.KeyDown
        If e.KeyCode = Keys.Enter Then
            cantp.Focus()
        End If
    End Sub

    Private Sub cantp_KeyDown(sender As Object, e As KeyEventArgs) Handles cantp.KeyDown
        If e.KeyCode = Keys.Enter Then
            cant = CInt(cantidad.Text)
            pp = CDbl(cosp.Text)
            cp = CInt(cantp.Text)
            ' Unit cost is recomputed from the typed values, while mar keeps the margin from the
            ' last lookup, or 0 if none matched. The suggested price also becomes the default
            ' selling price.
            pu = pp / cp
            cosuni.Text = pu.ToString("C")
            ps = pu + (pu * mar / 100)
            psug.Text = ps.ToString("C")
            precio.Text = ps.ToString("C")
            precio.Focus()
        End If
    End Sub
    Private Sub precio_KeyDown(sender As Object, e As KeyEventArgs) Handles precio.KeyDown
        If e.KeyCode = Keys.Enter Then
            agregar.Focus()
        End If
    End Sub

    Private Sub cosp_Enter(sender As Object, e As EventArgs) Handles cosp.Enter
        ' While editing, the box shows a plain whole number, so a cost of 1,234.56 appears as
        ' 1,235.
        cosp.Text = HelperMoneda.ParaNumero(cosp.Text).ToString("#,##0")
    End Sub

    Private Sub cosp_Leave(sender As Object, e As EventArgs) Handles cosp.Leave
        ' pp is set here as focus leaves, before cantp's Enter handler reads the box again.
        pp = Convert.ToDouble(HelperMoneda.ParaNumero(cosp.Text))
        ' The flag is raised only around the programmatic assignment, so the TextChanged call it
        ' triggers runs with it set.
        HelperMoneda.CargandoDatos = True
        cosp.Text = pp.ToString("C2")
        HelperMoneda.CargandoDatos = False
    End Sub
    Private Sub cosp_TextChanged(sender As Object, e As EventArgs) Handles cosp.TextChanged
        HelperMoneda.FormatoEscribiendo(cosp)
    End Sub
    Private Sub precio_Enter(sender As Object, e As EventArgs) Handles precio.Enter
        precio.Text = HelperMoneda.ParaNumero(precio.Text).ToString("#,##0")
    End Sub

    Private Sub precio_Leave(sender As Object, e As EventArgs) Handles precio.Leave
        ' Focus leaves the price box before the add button's click runs, so the edited price is in
        ' pv when the row is built.
        pv = Convert.ToDouble(HelperMoneda.ParaNumero(precio.Text))
        HelperMoneda.CargandoDatos = True
        precio.Text = pv.ToString("C2")
        HelperMoneda.CargandoDatos = False
    End Sub

    Private Sub precio_TextChanged(sender As Object, e As EventArgs) Handles precio.TextChanged
        HelperMoneda.FormatoEscribiendo(precio)
    End Sub
End Class
