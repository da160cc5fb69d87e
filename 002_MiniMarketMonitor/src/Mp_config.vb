' Edits the stored account values and the list of cash registers kept in the Mp_Cajas table, and
' chooses which register the session uses. Account values are read from shared fields on Loginp
' and written back to them, and each save goes through a new Lmercadopago instance. The register
' grid and the Cb_Cajas combo are bound to the same query result, which is reloaded after every
' register save. Register editing takes two steps: Button1 or Nuevo sets val to 1 or 2 and unlocks
' the text boxes, then Button3 updates or inserts according to val, while Button2 backs out.
Imports Newtonsoft.Json
Imports System.Net.Http
Imports System.Text.Json
Imports System.Security.Cryptography
Imports System.Text.Json.Serialization


Public Class Mp_config


    Private ta As String
    Private uid As String
    Private cs As String
    Private nc As String
    Private pos As String
    Private suc As String
    Private ext As String
    Private qr As String
    Private ncaja As String
    ''' <summary>
    ''' Register id, set by grid clicks and by the combo's committed selection, and re-read from the
    ''' current grid row when Button3 saves an update.
    ''' </summary>
    Private idc As Integer
    ''' <summary>
    ''' 1 makes Button3 update the selected register and 2 makes it insert a new one; any other
    ''' value, including the starting 0, makes Button3 save nothing. Button2 leaves it unchanged.
    ''' </summary>
    Private val As Integer
    ''' <summary>
    ''' Keeps its previous value when neither test nor prod is checked, so guarda_Click then sends
    ''' the last chosen mode, or False before any choice.
    ''' </summary>
    Private modo As Boolean
    Private Sub Mp_config_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Account fields start locked, and editar_Click unlocks them.
        tta.ReadOnly = True
        tuis.ReadOnly = True
        tcs.ReadOnly = True
        GroupBox1.Enabled = False


        MostrarCuenta()



        tnc.ReadOnly = True
        tpid.ReadOnly = True
        tsid.ReadOnly = True
        teid.ReadOnly = True
        tqr.ReadOnly = True

        tnc.Clear()
        tpid.Clear()
        tsid.Clear()
        teid.Clear()
        tqr.Clear()

        ' Columns are used by position: 0 is the id, 1 the name, and 2 to 5 are the values
        ' DataGridView1_Click copies into tpid, tsid, teid and tqr, in that order. They are hidden
        ' here.
        Dim dt As DataTable = selectdtc("Select * From Mp_Cajas")
        If dt.Rows.Count > 0 Then
            DataGridView1.DataSource = dt

            Dim estilo As New Estilodgv(DataGridView1)
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Width = 160

            DataGridView1.Columns(0).HeaderText = "Id"
            DataGridView1.Columns(1).HeaderText = "Caja"

            DataGridView1.Columns(2).Visible = False
            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(4).Visible = False
            DataGridView1.Columns(5).Visible = False

        End If

        ' The combo is bound even when the table is empty, but the grid is bound only when the
        ' table has rows.
        Cb_Cajas.DataSource = dt
        Cb_Cajas.ValueMember = "id"
        Cb_Cajas.DisplayMember = "Nombre_Caja"
        Cb_Cajas.SelectedIndex = -1
        If Not String.IsNullOrWhiteSpace(Loginp.idcaja) Then

            ' When no item matches Loginp.idcaja, SelectedValue stays Nothing and the placeholder
            ' text is shown instead.
            Cb_Cajas.SelectedValue = Loginp.idcaja
            If Cb_Cajas.SelectedValue Is Nothing Then
                Cb_Cajas.SelectedIndex = -1
                Cb_Cajas.Text = "Seleccione..."

            End If

        Else
            Cb_Cajas.SelectedIndex = -1
            Cb_Cajas.Text = "Seleccione..."

        End If
        ' The save and cancel buttons for both account and register edits stay hidden until an
        ' edit mode is entered.
        cancel.Visible = False
        guarda.Visible = False
        Button2.Visible = False
        Button3.Visible = False

    End Sub

    ''' <summary>
    ''' Shows the stored account. Loginp.modo holds the save-side CInt of a Boolean: -1 is test
    ''' (True) and 0 is production (False). Any other value leaves both options unchecked.
    ''' </summary>
    Private Sub MostrarCuenta()
        tta.Text = Loginp.token
        tuis.Text = Loginp.userid
        tcs.Text = Loginp.clientsecret
        test.Checked = (Loginp.modo = -1)
        prod.Checked = (Loginp.modo = 0)
    End Sub

    Private Sub editar_Click(sender As Object, e As EventArgs) Handles editar.Click
        cancel.Visible = True
        guarda.Visible = True
        editar.Visible = False

        tta.ReadOnly = False
        tuis.ReadOnly = False
        tcs.ReadOnly = False
        GroupBox1.Enabled = True
        tnc.Focus()

    End Sub

    Private Sub cancel_Click(sender As Object, e As EventArgs) Handles cancel.Click
        cancel.Visible = False
        guarda.Visible = False
        editar.Visible = True

        ' Discards unsaved edits by reloading the account text from Loginp.
        MostrarCuenta()

        tta.ReadOnly = True
        tuis.ReadOnly = True
        tcs.ReadOnly = True
        GroupBox1.Enabled = False

    End Sub

    Private Sub guarda_Click(sender As Object, e As EventArgs) Handles guarda.Click
        cancel.Visible = False
        guarda.Visible = False
        editar.Visible = True

        ta = tta.Text
        uid = tuis.Text
        cs = tcs.Text

        ' If neither option is checked, modo keeps whatever it held before.
        If test.Checked = True Then
            modo = True
        ElseIf prod.Checked = True Then
            modo = False
        End If


        Dim mp As New Lmercadopago
        ' The new values are saved first and then copied into Loginp, so a later cancel_Click or
        ' MostrarCuenta shows them.
        mp.Update_mp(ta, uid, cs, modo)
        Loginp.token = ta
        Loginp.userid = uid
        Loginp.clientsecret = cs
        ' CInt(True) is -1 and CInt(False) is 0, the two values MostrarCuenta checks for.
        Loginp.modo = CInt(modo)

        tta.ReadOnly = True
        tuis.ReadOnly = True
        tcs.ReadOnly = True
        GroupBox1.Enabled = False

    End Sub

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Copies all six columns of the current row by position, so column 2 goes to tpid, 3 to
        ' tsid, 4 to teid and 5 to tqr.
        Dim fila As Integer = DataGridView1.CurrentRow.Index
        idc = DataGridView1.Item(0, fila).Value
        nc = DataGridView1.Item(1, fila).Value
        pos = DataGridView1.Item(2, fila).Value
        suc = DataGridView1.Item(3, fila).Value
        ext = DataGridView1.Item(4, fila).Value
        qr = DataGridView1.Item(5, fila).Value
        tnc.Text = nc
        tpid.Text = pos
        tsid.Text = suc
        teid.Text = ext
        tqr.Text = qr
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        ' Reuses the grid click handler to fill the boxes from the current row before unlocking
        ' them.
        DataGridView1_Click(sender, e)
        Nuevo.Visible = False
        Button1.Visible = False
        Button2.Visible = True
        Button3.Visible = True
        val = 1
        tnc.ReadOnly = False
        tpid.ReadOnly = False
        tsid.ReadOnly = False
        teid.ReadOnly = False
        tqr.ReadOnly = False
        tnc.Focus()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        ' Leaves either register mode without saving. val keeps its value, but Button3 is hidden
        ' again.
        Nuevo.Visible = True
        Button1.Visible = True
        Button2.Visible = False
        Button3.Visible = False

        tnc.Clear()
        tpid.Clear()
        tsid.Clear()
        teid.Clear()
        tqr.Clear()

        tnc.ReadOnly = True
        tpid.ReadOnly = True
        tsid.ReadOnly = True
        teid.ReadOnly = True
        tqr.ReadOnly = True

        DataGridView1.Focus()
    End Sub

    Private Sub Nuevo_Click(sender As Object, e As EventArgs) Handles Nuevo.Click
        Nuevo.Visible = False
        Button1.Visible = False
        Button2.Visible = True
        Button3.Visible = True
        ' The boxes are cleared so the insert starts from empty values.
        val = 2
        tnc.Clear()
        tpid.Clear()
        tsid.Clear()
        teid.Clear()
        tqr.Clear()
        tnc.ReadOnly = False
        tpid.ReadOnly = False
        tsid.ReadOnly = False
        teid.ReadOnly = False
        tqr.ReadOnly = False
        tnc.Focus()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Nuevo.Visible = True
        Button1.Visible = True
        Button2.Visible = False
        Button3.Visible = False

        ' Reads the boxes into fields. Update_caja and Insert_caja take suc and ext before pos,
        ' which differs from the order of the boxes.
        nc = tnc.Text
        pos = tpid.Text
        suc = tsid.Text
        ext = teid.Text
        qr = tqr.Text

        Dim mp As New Lmercadopago

        If val = 1 Then
            'update
            idc = DataGridView1.Item(0, DataGridView1.CurrentRow.Index).Value
            mp.Update_caja(idc, nc, suc, ext, pos, qr)
        ElseIf val = 2 Then
            'nueva
            mp.Insert_caja(nc, suc, ext, pos, qr)
        End If

        tnc.Clear()
        tpid.Clear()
        tsid.Clear()
        teid.Clear()
        tqr.Clear()

        tnc.ReadOnly = True
        tpid.ReadOnly = True
        tsid.ReadOnly = True
        teid.ReadOnly = True
        tqr.ReadOnly = True


        ' Same reload and combo reselection as Mp_config_Load, so the grid and combo show the
        ' saved change.
        Dim dt As DataTable = selectdtc("Select * From Mp_Cajas")
        If dt.Rows.Count > 0 Then
            DataGridView1.DataSource = dt

            Dim estilo As New Estilodgv(DataGridView1)
            DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray

            DataGridView1.SelectionMode = DataGridViewSelectionMode.FullRowSelect

            DataGridView1.Columns(0).Width = 50
            DataGridView1.Columns(1).Width = 160

            DataGridView1.Columns(0).HeaderText = "Id"
            DataGridView1.Columns(1).HeaderText = "Caja"

            DataGridView1.Columns(2).Visible = False
            DataGridView1.Columns(3).Visible = False
            DataGridView1.Columns(4).Visible = False
            DataGridView1.Columns(5).Visible = False

        End If

        Cb_Cajas.DataSource = dt
        Cb_Cajas.ValueMember = "id"
        Cb_Cajas.DisplayMember = "Nombre_Caja"

        Cb_Cajas.SelectedIndex = -1
        If Not String.IsNullOrWhiteSpace(Loginp.idcaja) Then
            Cb_Cajas.SelectedValue = Loginp.idcaja

            If Cb_Cajas.SelectedValue Is Nothing Then
                Cb_Cajas.SelectedIndex = -1
                Cb_Cajas.Text = "Seleccione..."
            End If

        Else
            Cb_Cajas.SelectedIndex = -1
            Cb_Cajas.Text = "Seleccione..."
        End If
        DataGridView1.Focus()
    End Sub

    ''' <summary>
    ''' Raised only when the user picks an item, not when code sets SelectedValue, so Load and
    ''' Button3 do not reach it. It overwrites idc, which the grid handlers also use.
    ''' </summary>
    Private Sub Cb_Cajas_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles Cb_Cajas.SelectionChangeCommitted
        idc = Cb_Cajas.SelectedValue
        ncaja = Cb_Cajas.GetItemText(Cb_Cajas.SelectedItem)

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click
        Dim mp As New Lmercadopago
        ' ncaja is taken from the combo's current selection, and nothing is assigned when none is
        ' shown.
        If Cb_Cajas.SelectedValue Is Nothing Then
            Exit Sub
        End If
        ncaja = Cb_Cajas.GetItemText(Cb_Cajas.SelectedItem)
        mp.Elige_caja(ncaja)
        ' Stores both the id and the display name of the chosen register in Loginp for the
        ' session.
        Loginp.idcaja = Cb_Cajas.SelectedValue
        Loginp.mpcaja = ncaja

        Cb_Cajas.SelectedValue = Loginp.idcaja

    End Sub
End Class
