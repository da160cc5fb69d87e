' Shows one stored record of name, address, city, fiscal and email values, lets the user edit it,
' and either discards or saves the edits. The class fields hold the last loaded or saved values,
' and Cancel restores the text boxes from them. Edit unlocks the boxes and swaps the buttons, so
' only Edit, or Cancel and Save together, are visible.
Imports MySql.Data.MySqlClient

Public Class Datos_sis
    ''' <summary>
    ''' Cache of the record as last loaded or saved; these are the values that Cancel puts back.
    ''' </summary>
    Dim nomb, direc, ciud, tele, fisco As String
    Dim ciut, ema As String
    Private Sub Datos_sis_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim datos As New Ldatos
        Dim recup As MySqlDataReader
        recup = datos.Selec_dat
        ' Only the first row is read; if there is none, the cache stays empty and the boxes show
        ' blank text.
        If recup.Read Then
            nomb = recup.Item("nom")
            direc = recup.Item("dir")
            ciud = recup.Item("ciu")
            fisco = recup.Item("cat")
            ema = recup.Item("ema")
        End If
        recup.Close()
        nom.Text = nomb
        dire.Text = direc
        ciu.Text = ciud
        fiscal.Text = fisco
        email.Text = ema
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub

    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click
        nom.ReadOnly = False
        dire.ReadOnly = False
        ciu.ReadOnly = False
        fiscal.ReadOnly = False
        email.ReadOnly = False

        editar.Visible = False
        cancel.Visible = True
        guarda.Visible = True
    End Sub

    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        nom.ReadOnly = True
        dire.ReadOnly = True
        ciu.ReadOnly = True
        fiscal.ReadOnly = True
        email.ReadOnly = True
        ' Edits are discarded by copying the cached values back over the typed text.
        nom.Text = nomb
        dire.Text = direc
        ciu.Text = ciud
        fiscal.Text = fisco
        email.Text = ema
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub

    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click
        ' The cache is refreshed before the update, so a later Cancel shows the saved values
        ' rather than the older ones.
        nomb = nom.Text
        direc = dire.Text
        ciud = ciu.Text
        fisco = fiscal.Text
        ema = email.Text
        Dim datos As New Ldatos
        datos.Update_dat(nomb, direc, ciud, fisco, ema)
        nom.ReadOnly = True
        dire.ReadOnly = True
        ciu.ReadOnly = True
        fiscal.ReadOnly = True
        email.ReadOnly = True
        editar.Visible = True
        cancel.Visible = False
        guarda.Visible = False
    End Sub
End Class
