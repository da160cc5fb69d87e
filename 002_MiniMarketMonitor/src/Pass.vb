''' <summary>
''' Collects a new password typed twice and, when both entries match and are not empty, saves it
''' through Lvendedor.Update_pass2 under Loginp.id and closes the form. On a mismatch, both fields
''' are cleared for retyping. Both fields start masked on load, and CheckBox1 switches masking for
''' both together.
''' </summary>
Public Class pass
    Dim pass1 As String
    Dim pass2 As String
    Private Sub guarda2_Click(sender As Object, e As EventArgs) Handles guarda2.Click
        pass1 = tpas1.Text
        pass2 = tpas2.Text

        ' Two empty fields are not accepted as a matching password.
        If pass1 = pass2 AndAlso pass1 <> "" Then
            Dim usv As New Lvendedor
            usv.Update_pass2(Loginp.id, pass1)
            Me.Close()
        Else
            MsgBox("Las contraseñas deben ser iguales")
            ' Both fields are cleared, not just one, so the retyped pair is compared fresh.
            tpas1.Clear()
            tpas2.Clear()
            tpas1.Focus()
        End If


    End Sub

    Private Sub pass_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        tpas1.Focus()
        tpas1.UseSystemPasswordChar = True
        tpas2.UseSystemPasswordChar = True
    End Sub


    Private Sub CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked Then
            tpas1.UseSystemPasswordChar = False
            tpas2.UseSystemPasswordChar = False
        Else
            tpas1.UseSystemPasswordChar = True
            tpas2.UseSystemPasswordChar = True
        End If
    End Sub

End Class
