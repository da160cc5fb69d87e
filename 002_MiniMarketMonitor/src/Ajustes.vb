' Settings form for the email, printing and blz/prefix options, plus the logo. Load copies the
' saved values from Loginp into the form fields and controls. The radio and combo handlers update
' only those fields, and guarda1 writes them back to Loginp and persists them through Llicencia.
' The printer name is the exception: it goes straight into Loginp.nimp when chosen. The logo is
' read through Dlicencia and can be replaced from a file and sent back as PNG bytes.
Imports System.Drawing.Printing
Imports System.IO
Imports System.Net.Mail

Public Class Ajustes
    ''' <summary>
    ''' These values are what guarda1 saves. Load starts ema, imp and blz at the saved settings and
    ''' pre at the prefix it shows; then they change only in the CheckedChanged and
    ''' SelectionChangeCommitted handlers below.
    ''' </summary>
    Dim ema As Integer
    Dim imp As Integer
    Dim blz As Integer
    Dim pre As Integer

    Public con, fam, cod, des, det, fot, ext, nfot, ncf, nca As String
    Private Sub Ajustes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Panel2.Visible = False
        ema = Loginp.ema
        blz = Loginp.blz


        If Loginp.ema = 0 Then
            nomail.Checked = True
        Else
            simail.Checked = True
        End If


        ' Prefix choices run from 20 through 29, ten items, so index 0 holds 20.
        For i As Integer = 20 To 29
            ComboBox2.Items.Add(i)

        Next

        ComboBox2.SelectedIndex = 0

        GroupBox3.Visible = True
        Panel4.Visible = False
        If Loginp.blz = 0 Then
            noblz.Checked = True
            Panel4.Visible = False
        Else
            siblz.Checked = True
            Panel4.Visible = True
            ' If the saved prefix matches no item, the index-0 selection of 20 stays in place.
            ComboBox2.SelectedItem = Loginp.pre
        End If
        ' SelectionChangeCommitted does not fire for selections made in code, so pre must be read
        ' here.
        pre = CInt(ComboBox2.SelectedItem.ToString)


        imp = Loginp.imp
        ' imp 0 means no printing, 1 checks R58 and 2 checks R80. Any other value leaves the
        ' printing radios as designed.
        If Loginp.imp = 0 Then
            noprint.Checked = True
            Panel2.Visible = False
        ElseIf Loginp.imp = 1 Then
            Panel2.Visible = True
            siprint.Checked = True
            R58.Checked = True
        ElseIf Loginp.imp = 2 Then
            Panel2.Visible = True
            siprint.Checked = True
            R80.Checked = True
        End If

        ComboBox1.Items.Clear()

        ' Obtener todas las impresoras instaladas
        For Each impres As String In PrinterSettings.InstalledPrinters
            ComboBox1.Items.Add(impres)
        Next

        Dim defaultPrinterSettings As New PrinterSettings()
        Dim defaultPrinterName As String = defaultPrinterSettings.PrinterName
        ' Restores the saved printer name; a name no longer installed leaves no selection.
        ComboBox1.SelectedItem = Loginp.nimp
        Dim recupera As New Dlicencia
        Dim imagen As Image = recupera.verlogo()
        If imagen IsNot Nothing Then
            PictureBox1.Image = imagen
        Else
            MessageBox.Show("No se encontró ningún logo.")
        End If

    End Sub

    Private Sub guarda1_Click(sender As Object, e As EventArgs) Handles guarda1.Click
        Loginp.ema = ema
        ' Turning printing off also stores "no" as the printer name. Likewise, blz 0 below resets
        ' pre to 0.
        If imp = 0 Then
            Loginp.imp = 0
            Loginp.nimp = "no"
        Else
            Loginp.imp = imp
        End If
        If blz = 0 Then
            Loginp.blz = 0
            Loginp.pre = 0
        Else
            Loginp.blz = blz
            Loginp.pre = pre
        End If

        Dim Ll As New Llicencia
        ' AndAlso stops at the first setup call that returns False, so the success message appears
        ' only when all three succeed.
        If Ll.setup_ema(Loginp.ema) AndAlso Ll.setup(Loginp.imp, Loginp.nimp) AndAlso Ll.setup_blz(Loginp.blz, Loginp.pre) Then
            MsgBox("✅ Los Ajustes se han guardado correctamente")
        End If
    End Sub

    Private rutaImagenSeleccionada As String

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim openFileDialog As New OpenFileDialog()
        openFileDialog.Title = "Seleccionar imagen"
        openFileDialog.Filter = "Archivos de imagen|*.jpg;*.jpeg;*.png"

        If openFileDialog.ShowDialog() = DialogResult.OK Then
            ' The old image is disposed only after the new one is shown, so the PictureBox never
            ' holds a disposed image.
            Dim anterior As Image = PictureBox1.Image
            Using img As Image = Image.FromFile(openFileDialog.FileName)
                ' Copying into a new Bitmap lets the Using block release the file that
                ' Image.FromFile keeps open.
                PictureBox1.Image = New Bitmap(img)
            End Using
            If anterior IsNot Nothing Then anterior.Dispose()
            rutaImagenSeleccionada = openFileDialog.FileName
        End If
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If PictureBox1.Image Is Nothing Then
            MessageBox.Show("No hay imagen seleccionada.")
            Exit Sub
        End If

        ' The shown image is re-encoded as PNG whatever format it was loaded from.
        Dim ms As New MemoryStream()
        PictureBox1.Image.Save(ms, Imaging.ImageFormat.Png) ' Formato fijo para guardar en DB
        Dim imageBytes As Byte() = ms.ToArray()
        Dim enviar As New Dlicencia()

        enviar.logo(imageBytes)

    End Sub

    Private Sub nomail_CheckedChanged(sender As Object, e As EventArgs) Handles nomail.CheckedChanged
        If nomail.Checked = True Then
            ' Any change that leaves nomail unchecked means the email option is on (1).
            ema = 0
        Else
            ema = 1
        End If
    End Sub

    Private Sub noprint_CheckedChanged(sender As Object, e As EventArgs) Handles noprint.CheckedChanged
        If noprint.Checked = True Then
            imp = 0
            Panel2.Visible = False
        Else
            ' Checking R58 also fires R58_CheckedChanged, which sets imp to 1 as well. Turning
            ' printing on therefore always restarts at the R58 option.
            R58.Checked = True
            imp = 1
            Panel2.Visible = True
        End If
    End Sub
    Private Sub noblz_CheckedChanged(sender As Object, e As EventArgs) Handles noblz.CheckedChanged
        If noblz.Checked = True Then
            blz = 0
            Panel4.Visible = False
        Else
            blz = 1
            Panel4.Visible = True
        End If
    End Sub
    Private Sub R58_CheckedChanged(sender As Object, e As EventArgs) Handles R58.CheckedChanged
        If R58.Checked = True Then
            imp = 1
        Else
            ' R58 unchecked is taken to mean R80 is selected, so imp becomes 2.
            imp = 2
        End If
    End Sub

    Private Sub ComboBox1_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox1.SelectionChangeCommitted
        ' This writes to Loginp at once, before guarda1 is clicked.
        Loginp.nimp = ComboBox1.SelectedItem.ToString
    End Sub

    Private Sub ComboBox2_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles ComboBox2.SelectionChangeCommitted
        pre = CInt(ComboBox2.SelectedItem.ToString)
    End Sub
End Class
