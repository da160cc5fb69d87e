''' <summary>
''' On load, fills the labels with product name, version, licence state, seat count and serial, all
''' read from values held on Loginp; the button handlers either close the form or warn that
''' activation works only on the server.
''' </summary>
Public Class Version
    Private codigo As String
    Private plic As String
    Private arma As String
    Private lice As Integer
    Private crl As Integer
    Private nlic As Integer
    Private Sub Version_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Label19.Text = "Sistema MiniMarket - Multiusuarios"

        Me.Label23.Text = "V" & Loginp.ver
        ' A fin value other than 0 or 1 leaves Label22 showing its designer text.
        If Loginp.fin = 0 Then
            Me.Label22.Text = "DEMO - Vencimiento " & Loginp.vence
        ElseIf Loginp.fin = 1 Then
            Me.Label22.Text = "FINAL"
        End If

        ' A lic of 3 reads "Licencia para 3 PC".
        Me.Label21.Text = "Licencia para " & Loginp.lic & " PC"
        Me.Label20.Text = Loginp.ser
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        MsgBox("La activación de la licencia solo puede realizarse desde el equipo SERVIDOR.", MsgBoxStyle.Exclamation, "Solo el Servidor puede Activar")
    End Sub

End Class
