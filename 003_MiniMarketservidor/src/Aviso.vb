Public Class Aviso
    Dim codigo As String
    Dim plic As String
    Dim arma As String
    Dim lice As Integer
    Dim crl As Integer
    Dim nlic As Integer

    ''' <summary>
    ''' Picks the message from Loginp.Val: 1 quotes the licensed PC count from Loginp.lic, 2 says
    ''' this machine is disabled, and 3 says the trial has expired and is the only case that shows
    ''' Button1.
    ''' </summary>
    Private Sub Aviso_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Button1.Visible = False
        If Loginp.Val = 1 Then
            Label3.Text = "La licencia registrada en este equipo es para " & Loginp.lic & " Pc, si desea habilitar este equipo ingrese en el sistema desde uno de los Pc habilitados en modo Administrador y deshabilite un Equipo, o bien comuniquese con soporte para adquirir una extencion de la licencia que le permita tener mas equipos funcionando."
        ElseIf Loginp.Val = 2 Then
            Label3.Text = "Este Equipo esta inhabilitado para acceder al sistema, consulte con el administrador del sistema"
        ElseIf Loginp.Val = 3 Then
            Label3.Text = "La licencia de prueba del sistema valida por 30 Días HA CADUCADO, Comuniquese con soporte para adquirir una Licencia Final"
            Button1.Visible = True
        End If
        ' Resetting Val to 0 means a later load shows no new message unless the caller sets a code
        ' again.
        Loginp.Val = 0
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' Hidden first so only the activation dialog is visible; Using disposes that dialog once
        ' it returns.
        Me.Hide()
        Using Frm = New ActivationForm
            If Frm.ShowDialog() = DialogResult.OK Then
                ' Passes the activation outcome on as this form's DialogResult, so the caller
                ' learns whether activation succeeded.
                Me.DialogResult = DialogResult.OK
            Else
                Me.DialogResult = DialogResult.Cancel
            End If
        End Using
        Me.Close()
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs)
        If New ActivationForm().ShowDialog() = DialogResult.OK Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If
    End Sub

End Class
