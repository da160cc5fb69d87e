''' <summary>
''' Form that records a cash payment. Loading fills the payment-method combo from F_pago, leaving
''' out Ids 2 and 3, and locks the inputs. nuevo unlocks them and stamps the user and date. guarda
''' sends the user id, concept, amount and chosen method to Ltickets.Insertar_pag, then relocks the
''' form the same way cancel does. The amount box shows a plain digit-grouped number while focused
''' and a currency string after focus leaves.
''' </summary>
Public Class Pagos_caja
    ''' <summary>
    ''' Amount parsed from tot when focus leaves it, then used to write the currency-formatted text
    ''' back.
    ''' </summary>
    Dim total As Double
    Private Sub Pagos_caja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sqlForm As String
        sqlForm = "select * from F_pago where Id <> 2 AND Id <> 3 "
        Dim tablaForm As DataTable = Funciones.selectdt(sqlForm)
        CBFP.DataSource = tablaForm
        CBFP.DisplayMember = "forma"
        CBFP.ValueMember = "Id"
        ' Set after binding, so the combo shows a prompt instead of the first bound row.
        CBFP.Text = "Seleccionar...."
        CBFP.Enabled = False
        conc.Enabled = False
        tot.Enabled = False
        nuevo.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub

    Private Sub nuevo_Click(sender As Object, e As EventArgs) Handles nuevo.Click
        ven.Text = Loginp.id & " - " & Loginp.nombre

        Fecha.Text = DateTime.Now.ToShortDateString()
        CBFP.Enabled = True
        conc.Enabled = True
        tot.Enabled = True
        nuevo.Visible = False
        cancel.Visible = True
        guarda.Visible = True
        conc.Clear()
        tot.Clear()
        tot.Text = 0
        conc.Focus()
    End Sub
    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        ven.Text = ""
        CBFP.Enabled = False
        conc.Enabled = False
        tot.Enabled = False
        nuevo.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub
    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click

        Dim l_ticket As New Ltickets
        ' The amount is read from tot.Text as displayed, not from total. The method Id comes from
        ' SelectedValue, the bound Id column.
        l_ticket.Insertar_pag(Loginp.id, conc.Text, CDbl(tot.Text), CInt(CBFP.SelectedValue))


        ven.Text = ""
        CBFP.Enabled = False
        conc.Enabled = False
        tot.Enabled = False
        nuevo.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub

    Private Sub tot_Enter(sender As Object, e As EventArgs) Handles tot.Enter
        Dim textBox = DirectCast(sender, TextBox)
        ' Remove formatting to edit the numeric value.
        textBox.Text = HelperMoneda.ParaNumero(textBox.Text).ToString("#,##0")
    End Sub
    Private Sub tot_Leave(sender As Object, e As EventArgs) Handles tot.Leave
        Dim textBox = DirectCast(sender, TextBox)
        ' Get number from text box using input format.
        total = Convert.ToDouble(HelperMoneda.ParaNumero(textBox.Text))
        ' Display amount using output format.
        HelperMoneda.CargandoDatos = True
        textBox.Text = total.ToString("C2")
        HelperMoneda.CargandoDatos = False
    End Sub
    ''' <summary>
    ''' Runs on every text change, including the writes made by the Enter and Leave handlers.
    ''' </summary>
    Private Sub tot_TextChanged(sender As Object, e As EventArgs) Handles tot.TextChanged
        HelperMoneda.FormatoEscribiendo(DirectCast(sender, TextBox))
    End Sub

End Class
