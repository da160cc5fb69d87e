Public Class iniciocaja
    Private cambio As Double
    Private Sub iniciocaja_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tcam.Text = caja
        tcam.Enabled = False
        guardarf.Visible = False
        cancelar.Visible = False
    End Sub

    Private Sub editarf_Click(sender As Object, e As EventArgs) Handles editarf.Click
        tcam.Enabled = True 'Habilitar edicion
        guardarf.Visible = True
        cancelar.Visible = True
        ' guardarf sits at the same spot as editarf, so the two swap in place.
        editarf.Visible = False
        tcam.Focus()
        tcam.SelectAll() ' Selecciona todo el texto para facilitar su reemplazo
    End Sub

    ''' <summary>
    ''' cambio is set only in tcam_Leave; clicking this button takes focus from tcam first, so the
    ''' typed amount is already parsed here.
    ''' </summary>
    Private Sub guardarf_Click(sender As Object, e As EventArgs) Handles guardarf.Click
        Dim Met_llicencia As New Llicencia
        '---Cambio---
        Met_llicencia.t_caja(cambio)
        caja = cambio 'Variable caja general
        tcam.Enabled = False 'Deshabilitar edicion
        guardarf.Visible = False
        cancelar.Visible = False
        editarf.Visible = True
    End Sub

    Private Sub cancelar_Click(sender As Object, e As EventArgs) Handles cancelar.Click
        tcam.Text = caja
        tcam.Enabled = False 'Deshabilitar edicion
        guardarf.Visible = False
        cancelar.Visible = False
        editarf.Visible = True
    End Sub
    Private Sub tcam_Enter(sender As Object, e As EventArgs) Handles tcam.Enter
        Dim tb = DirectCast(sender, TextBox)

        ' mostrar SOLO el número al hacer focus
        tb.Text = ParaNumero(tb.Text).ToString("#,##0")
    End Sub

    Private Sub tcam_Leave(sender As Object, e As EventArgs) Handles tcam.Leave
        Dim tb = DirectCast(sender, TextBox)

        ' HelperMoneda lo necesita
        cambio = ParaNumero(tb.Text)
        ' The flag is raised only around this programmatic write and cleared right after, so it is
        ' set only while the C2 text is assigned.
        CargandoDatos = True                 ' si quieres que NO entre al TextChanged
        tb.Text = cambio.ToString("C2")       ' <- un solo $ por control
        CargandoDatos = False
    End Sub


    Private Sub tcam_TextChanged(sender As Object, e As EventArgs) Handles tcam.TextChanged
        FormatoEscribiendo(DirectCast(sender, TextBox))
    End Sub

End Class
