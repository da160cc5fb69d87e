' Shows and edits two stored records, slot 1 and slot 2, each holding a text, a code, a
' description and a 0/1 flag. On load each row is read through Lbotones.Selec_bot into per-slot
' fields and shown in read-only controls. Edit unlocks one slot's controls. Save copies the
' controls into the fields and writes them with Update_bot1 or Update_bot2. Cancel refills the
' controls from those fields, so it always reverts to the last loaded or saved values. The varios
' and rec controls mirror the first text of each slot.
Imports MySql.Data.MySqlClient

Public Class Botones


    ''' <summary>
    ''' Per-slot cache of the last loaded or saved values; the cancel handlers restore the controls
    ''' from these.
    ''' </summary>
    Dim tx1, tx2, cd1, cd2, desc1, desc2 As String
    ''' <summary>
    ''' Flag per slot, stored as 1 when the checkbox is ticked and 0 otherwise.
    ''' </summary>
    Dim nb1, nb2 As Integer


    Private Sub editar2_Click(sender As Object, e As EventArgs) Handles editar2.Click
        txt2.ReadOnly = False
        cod2.ReadOnly = False
        des2.ReadOnly = False
        neg2.Enabled = True

        editar2.Visible = False
        cancel2.Visible = True
        guarda2.Visible = True
    End Sub
    Private Sub cancel1_Click(sender As Object, e As EventArgs) Handles cancel1.Click
        txt1.Text = tx1
        cod1.Text = cd1
        des1.Text = desc1
        ' Only exactly 1 ticks the box; any other stored value, such as 2, shows as unchecked.
        If nb1 = 1 Then
            neg1.Checked = True
            neg1.BackColor = Color.DarkGray
        Else
            neg1.Checked = False

        End If

        txt1.ReadOnly = True
        cod1.ReadOnly = True
        des1.ReadOnly = True
        neg1.Enabled = False

        editar1.Visible = True
        cancel1.Visible = False
        guarda1.Visible = False

    End Sub
    Private Sub guarda1_Click(sender As Object, e As EventArgs) Handles guarda1.Click
        ' The cache is updated before writing, so a later Cancel reverts to these saved values
        ' rather than the ones read at load.
        tx1 = txt1.Text
        cd1 = cod1.Text
        desc1 = des1.Text
        ' Maps the checkbox to the 1/0 integer the update call receives.
        If neg1.Checked = True Then
            nb1 = 1
        Else
            nb1 = 0
        End If

        Dim dm As New Lbotones
        ' Slot 1's data goes through Update_bot1, while slot 2 uses Update_bot2 in guarda2_Click.
        dm.Update_bot1(tx1, cd1, desc1, nb1)

        txt1.ReadOnly = True
        cod1.ReadOnly = True
        des1.ReadOnly = True
        neg1.Enabled = False

        editar1.Visible = True
        cancel1.Visible = False
        guarda1.Visible = False
    End Sub
    Private Sub cancel2_Click(sender As Object, e As EventArgs) Handles cancel2.Click
        txt2.Text = tx2
        cod2.Text = cd2
        des2.Text = desc2
        If nb2 = 1 Then
            neg2.Checked = True
            neg2.BackColor = Color.DarkGray
        Else
            neg2.Checked = False

        End If

        txt2.ReadOnly = True
        cod2.ReadOnly = True
        des2.ReadOnly = True
        neg2.Enabled = False

        editar2.Visible = True
        cancel2.Visible = False
        guarda2.Visible = False
    End Sub
    Private Sub guarda2_Click(sender As Object, e As EventArgs) Handles guarda2.Click
        tx2 = txt2.Text
        cd2 = cod2.Text
        desc2 = des2.Text
        If neg2.Checked = True Then
            nb2 = 1
        Else
            nb2 = 0
        End If

        Dim dm As New Lbotones
        dm.Update_bot2(tx2, cd2, desc2, nb2)

        txt2.ReadOnly = True
        cod2.ReadOnly = True
        des2.ReadOnly = True
        neg2.Enabled = False

        editar2.Visible = True
        cancel2.Visible = False
        guarda2.Visible = False
    End Sub

    Private Sub editar1_Click(sender As Object, e As EventArgs) Handles editar1.Click
        txt1.ReadOnly = False
        cod1.ReadOnly = False
        des1.ReadOnly = False
        neg1.Enabled = True

        editar1.Visible = False
        cancel1.Visible = True
        guarda1.Visible = True
    End Sub

    Private Sub Botones_Load(sender As Object, e As EventArgs) Handles Me.Load

        Dim dm As New Lbotones
        Using myReader1 As MySqlDataReader = dm.Selec_bot(1)
            ' When the reader is Nothing or returns no row, the slot's fields keep their current
            ' values and the controls are filled from those.
            If myReader1 IsNot Nothing AndAlso myReader1.Read() Then
                tx1 = If(IsDBNull(myReader1("txt")), "", myReader1("txt").ToString)
                cd1 = If(IsDBNull(myReader1("cod")), "", myReader1("cod").ToString)
                desc1 = If(IsDBNull(myReader1("des")), "", myReader1("des").ToString)
                ' A NULL flag is read as 0, so the box shows unchecked.
                nb1 = If(IsDBNull(myReader1("neg")), 0, Convert.ToInt32(myReader1("neg")))

            End If
        End Using

        txt1.Text = tx1
        cod1.Text = cd1
        des1.Text = desc1
        If nb1 = 1 Then
            neg1.Checked = True
            neg1.BackColor = Color.DarkGray
        Else
            neg1.Checked = False
        End If

        Dim dl As New Lbotones
        ' Slot 2 is read from a separate Lbotones instance with the same null handling as slot 1.
        Using myReader2 As MySqlDataReader = dl.Selec_bot(2)
            If myReader2 IsNot Nothing AndAlso myReader2.Read() Then
                tx2 = If(IsDBNull(myReader2("txt")), "", myReader2("txt").ToString)
                cd2 = If(IsDBNull(myReader2("cod")), "", myReader2("cod").ToString)
                desc2 = If(IsDBNull(myReader2("des")), "", myReader2("des").ToString)
                nb2 = If(IsDBNull(myReader2("neg")), 0, Convert.ToInt32(myReader2("neg")))
            End If
        End Using

        txt2.Text = tx2
        cod2.Text = cd2
        des2.Text = desc2
        If nb2 = 1 Then
            neg2.Checked = True
            neg2.BackColor = Color.DarkGray
        Else
            neg2.Checked = False

        End If

        ' Labels start from the loaded texts and are then kept in step by the LostFocus and Enter
        ' handlers.
        varios.Text = tx1
        rec.Text = tx2

        ' The form opens in view mode, with only the Edit buttons visible for both slots.
        cancel1.Visible = False
        guarda1.Visible = False

        cancel2.Visible = False
        guarda2.Visible = False

        editar1.Visible = True
        editar2.Visible = True
    End Sub

    Private Sub txt1_LostFocus(sender As Object, e As EventArgs) Handles txt1.LostFocus
        ' Copies the text on leaving the box, so the label shows unsaved edits and keeps them even
        ' after Cancel.
        varios.Text = txt1.Text
    End Sub
    Private Sub txt2_LostFocus(sender As Object, e As EventArgs) Handles txt2.LostFocus
        rec.Text = txt2.Text
    End Sub

    Private Sub txt1_KeyDown(sender As Object, e As KeyEventArgs) Handles txt1.KeyDown
        ' Enter copies the text to the label and moves focus on to the code box of the same slot.
        If e.KeyCode = Keys.Enter Then
            varios.Text = txt1.Text
            cod1.Focus()
        End If
    End Sub
    Private Sub txt2_KeyDown(sender As Object, e As KeyEventArgs) Handles txt2.KeyDown
        If e.KeyCode = Keys.Enter Then
            rec.Text = txt2.Text
            cod2.Focus()
        End If
    End Sub

    Private Sub varios_Click(sender As Object, e As EventArgs) Handles varios.Click

    End Sub
End Class
