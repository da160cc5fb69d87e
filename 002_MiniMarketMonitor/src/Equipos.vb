''' <summary>
''' Lists the machines stored in the nucleo table in a grid and lets the user switch a selected
''' machine between enabled and disabled. On load and after each save, the form reads the whole
''' table, decrypts its columns 1 to 4 through Descifrar_nucleo, binds it and reapplies the same
''' grid layout. Clicking a row copies its id, enabled flag and server flag into the form fields.
''' Saving is unlocked only when that row is neither this computer nor the server. Saving then
''' compares the value from Cant_cpu with Loginp.lic before calling Dlogin.habilita with the stored
''' id and flag.
''' </summary>
Public Class Equipos
    Dim equ As String
    ''' <summary>
    ''' hab holds 0 for disabled and 1 for enabled. It, ide and serv come from the last clicked row,
    ''' so a save writes to that row.
    ''' </summary>
    Dim hab As Integer
    Dim ide As Integer
    Dim tr As Integer
    Dim serv As Integer
    Private Sub Equipos_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Saving stays off until a row click passes both checks in the click handler, so habilita
        ' never runs with an id that was never set.
        guarda1.Enabled = False
        Try
            Dim str As String = "select * from nucleo"
            Dim dt As New DataTable()
            dt = selectdtc(str)
            Descifrar_nucleo(dt)
            ' An empty table leaves the grid unbound and unstyled.
            If dt.Rows.Count > 0 Then
                DataGridView1.DataSource = dt
                Dim estilo As EstiloDatagrid = New EstiloDatagrid(DataGridView1)
                DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView1.Columns(0).Width = 60
                DataGridView1.Columns(2).Width = 160
                DataGridView1.Columns(3).Width = 80
                DataGridView1.Columns(0).HeaderText = "Id"
                DataGridView1.Columns(2).HeaderText = "Equipo"
                DataGridView1.Columns(3).HeaderText = "Habilitado"
                ' Column 4 carries the server flag that the click handler reads, so it is hidden
                ' rather than removed.
                DataGridView1.Columns(1).Visible = False
                DataGridView1.Columns(4).Visible = False

            End If
        Catch ex As Exception

            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub DataGridView1_Click(sender As Object, e As EventArgs) Handles DataGridView1.Click
        If DataGridView1.CurrentRow Is Nothing Then
            Exit Sub
        End If
        Dim filact As Int32 = DataGridView1.CurrentRow.Index
        ' Columns 3 and 4 hold decrypted text. Assigning them to Integer relies on that text
        ' converting to a number; otherwise an exception is raised here.
        ide = DataGridView1.Item(0, filact).Value
        equipo.Text = DataGridView1.Item(2, filact).Value
        hab = DataGridView1.Item(3, filact).Value
        serv = DataGridView1.Item(4, filact).Value
        ' Any value other than 0 or 1 leaves both radio buttons as they were.
        If hab = 0 Then
            Des.Checked = True
        ElseIf hab = 1 Then
            habi.Checked = True
        End If

        ' The id and flags are stored before this check, but saving is then disabled, so the
        ' blocked row cannot be written.
        If My.Computer.Name = DataGridView1.Item(2, filact).Value Then
            guarda1.Enabled = False
            GroupBox1.Enabled = False
            MsgBox("NO puede editar este equipo, dado que es la MISMA PC donde esta trabajando Ahora")

            Exit Sub
        End If
        If serv = 1 Then
            guarda1.Enabled = False
            GroupBox1.Enabled = False
            MsgBox("NO puede editar este equipo, dado que es El servidor del sistema")

            Exit Sub
        End If
        guarda1.Enabled = True
        GroupBox1.Enabled = True
    End Sub

    Private Sub guarda1_Click(sender As Object, e As EventArgs) Handles guarda1.Click
        ' With neither radio button checked, hab keeps the value read from the grid.
        If Des.Checked = True Then
            Me.hab = 0
        ElseIf habi.Checked = True Then
            hab = 1
        End If
        Dim Cant_cpu As New Llogin
        tr = Cant_cpu.Cant_cpu()
        ' Below the limit any change is written, at the limit only disabling is written, and above
        ' it nothing is. Example: with lic 3 and tr 3, enabling a machine shows the licence
        ' message, while disabling still calls habilita and refreshes the grid.
        If tr < Loginp.lic Then
            Dim DEActi As New Dlogin()
            DEActi.habilita(ide, hab)
            Try
                Dim str As String = "select * from nucleo"
                Dim dt As New DataTable()
                dt = selectdtc(str)
                Descifrar_nucleo(dt)
                If dt.Rows.Count > 0 Then
                    DataGridView1.DataSource = dt
                    Dim estilo As EstiloDatagrid = New EstiloDatagrid(DataGridView1)
                    DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
                    DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                    DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
                    DataGridView1.Columns(0).Width = 60
                    DataGridView1.Columns(2).Width = 160
                    DataGridView1.Columns(3).Width = 80
                    DataGridView1.Columns(0).HeaderText = "Id"
                    DataGridView1.Columns(2).HeaderText = "Equipo"
                    DataGridView1.Columns(3).HeaderText = "Habilitado"
                    DataGridView1.Columns(1).Visible = False
                End If
            Catch ex As Exception

                MessageBox.Show(ex.Message)
            End Try
        ElseIf tr = Loginp.lic Then
            If hab = 0 Then
                Dim DEActi As New Dlogin()
                DEActi.habilita(ide, hab)
                Try
                    Dim str As String = "select * from nucleo"
                    Dim dt As New DataTable()
                    dt = selectdtc(str)
                    Descifrar_nucleo(dt)
                    If dt.Rows.Count > 0 Then
                        DataGridView1.DataSource = dt
                        Dim estilo As EstiloDatagrid = New EstiloDatagrid(DataGridView1)
                        DataGridView1.RowsDefaultCellStyle.BackColor = Color.LightBlue
                        DataGridView1.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                        DataGridView1.SelectionMode = DataGridViewSelectionMode.CellSelect
                        DataGridView1.Columns(0).Width = 60
                        DataGridView1.Columns(2).Width = 160
                        DataGridView1.Columns(3).Width = 80
                        DataGridView1.Columns(0).HeaderText = "Id"
                        DataGridView1.Columns(2).HeaderText = "Equipo"
                        DataGridView1.Columns(3).HeaderText = "Habilitado"
                        DataGridView1.Columns(1).Visible = False
                    End If
                Catch ex As Exception

                    MessageBox.Show(ex.Message)
                End Try
            Else
                MsgBox("Su licencia soporta " & Loginp.lic & " Equipos habilitados")
                Exit Sub
            End If

        Else
            MsgBox("Su licencia soporta " & Loginp.lic & " Equipos habilitados")
        End If

    End Sub

    ''' <summary>
    ''' nucleo keeps grano, river, muni and mozo (columns 1 to 4) as Cifrar text; the grid shows them plain.
    ''' </summary>
    Private Sub Descifrar_nucleo(dt As DataTable)
        ' Decrypts every row's columns 1 to 4 in place and leaves column 0 as is. It must
        ' therefore run before the table is bound and before any of those cells is read as a
        ' number.
        For Each fila As DataRow In dt.Rows
            For c As Integer = 1 To 4
                fila(c) = Descifrar(fila(c).ToString())
            Next
        Next
    End Sub

    Private Sub Des_CheckedChanged(sender As Object, e As EventArgs) Handles Des.CheckedChanged

    End Sub

    Private Sub habi_CheckedChanged(sender As Object, e As EventArgs) Handles habi.CheckedChanged

    End Sub
End Class
