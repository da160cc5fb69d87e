Imports System.Data.OleDb
Imports System.Net.Mail
Imports MySql.Data.MySqlClient
Imports System.Security.Cryptography.X509Certificates
Imports System.Net

''' <summary>
''' Shift closing screen. Load fills every grid and total from the shift start onward, and the
''' report text is built later from those displayed totals.
''' </summary>
Public Class Cerrar
    Dim idfp, port, idfam, idv As Integer
    Dim nfp, nfp2, txtmessage, email, host, pass, email2 As String
    Dim fptotal, fami, famtotal As String
    ''' <summary>
    ''' These Double fields are reassigned in Load. tventas, the sum of all payment methods, is the
    ''' figure later passed to Insertar_caja.
    ''' </summary>
    Dim totalsum, tventas, tcuentas, ttickets, tc, tpg, tt, tp, contado2, tr, totpag, tpc As Double
    Private Sub Cerrar_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The single quotes become part of fechaInicioFormateada so it can be pasted into each
        ' query as a string literal. Every query below depends on those quotes.
        Dim comilla As String = "'"
        ' Every query filters on fecha >= this moment.
        Dim fechaInicio As DateTime = Loginp.fechalog

        ' Formatear la fecha de inicio como 'AAAA-MM-DD HH:MM:SS' (YYYY-MM-DD HH:MM:SS)
        Dim fechaInicioFormateada As String = comilla & fechaInicio.ToString("yyyy-MM-dd HH:mm:ss") & comilla


        Try
            ' The LEFT JOIN keeps every row of f_pago even without sales in the shift, and IFNULL
            ' turns those into 0. The date filter sits inside the subquery because putting it in
            ' an outer WHERE would drop those empty methods.
            Dim consultaResumenCobros As String = $"SELECT f_pago.forma, SUM(IFNULL(C.tot, 0)) AS TotalVentas FROM f_pago LEFT JOIN (SELECT tot, fp FROM cobros WHERE fecha >= {fechaInicioFormateada}) AS C ON f_pago.Id = C.fp GROUP BY f_pago.forma"

            ' Asignar la consulta al DataGridView
            Dim dtResumenCobros As DataTable = selectdt(consultaResumenCobros)
            DataGridView3.DataSource = dtResumenCobros

        Catch ex As Exception
            ' Capturar y mostrar cualquier error
            MessageBox.Show("Error al resumir cobros: " & ex.Message)
        End Try

        ' Ahora, aplicamos el estilo a DataGridView3
        Dim Dat As EstiloDatagrid = New EstiloDatagrid(DataGridView3)
        DataGridView3.RowsDefaultCellStyle.BackColor = Color.LightBlue
        DataGridView3.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        DataGridView3.SelectionMode = DataGridViewSelectionMode.CellSelect
        If DataGridView3.Columns.Count > 1 Then
            DataGridView3.Columns(0).Width = 120
            DataGridView3.Columns(1).Width = 120
            DataGridView3.Columns(0).HeaderText = "F. Pago"              ' Título para la forma de pago
            DataGridView3.Columns(1).HeaderText = "Total"          ' Título para la suma total
            DataGridView3.Columns(1).DefaultCellStyle.Format = "C2" ' Formatea el total como moneda
        End If


        ' Muestra la suma total en el control "totalv"
        tventas = 0 ' Inicializamos la variable

        ' This sums every payment method, not only cash. A row whose first cell is Nothing is
        ' skipped.
        For Each row As DataGridViewRow In DataGridView3.Rows
            ' Asegúrate de que no estés en una fila nueva que Data Grid View usa internamente.
            If Not row.Cells(0).Value Is Nothing Then
                ' Suma el valor de la columna 2 (índice 1) a la variable de total
                tventas += row.Cells(1).Value
            End If
        Next

        ' Muestra la suma total en el control
        totalv.Text = tventas.ToString("C") ' Formatea el número como moneda

        ' TOTALIZA PAGOS CUENTAS CORRIENTES
        Try
            Dim dtTCC As DataTable
            dtTCC = selectdt("SELECT clientes.nom, pagoscc.tot, f_pago.forma, pagoscc.fp FROM (pagoscc INNER JOIN clientes ON pagoscc.idc = clientes.Id) INNER JOIN f_pago ON pagoscc.fp = f_pago.Id WHERE pagoscc.fecha >= " & fechaInicioFormateada)
            DataGridView4.DataSource = dtTCC

            'SUMATORIA PAGOS CUENTASCC
            tp = 0.0 ' Inicializamos la variable
            For Each row As DataRow In dtTCC.Rows
                ' totalp counts only payment method Id 1, while pcont below matches the name
                ' "Contado". The two figures agree only if Id 1 is that method.
                If Convert.ToInt32(row("fp")) = 1 Then
                    tp += Convert.ToDecimal(row("tot"))
                End If

            Next
            totalp.Text = tp.ToString("C")

            ' Aplicar estilos a las celdas del DataGridView de pagos
            Dim Dat6 As EstiloDatagrid = New EstiloDatagrid(DataGridView4)
            DataGridView4.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView4.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView4.SelectionMode = DataGridViewSelectionMode.CellSelect
            DataGridView4.Columns(0).Width = 180
            DataGridView4.Columns(1).Width = 120
            DataGridView4.Columns(2).Width = 130
            DataGridView4.Columns(0).HeaderText = "Cliente"
            DataGridView4.Columns(1).HeaderText = "Total"
            DataGridView4.Columns(2).HeaderText = "F. Pago"
            DataGridView4.Columns(1).DefaultCellStyle.Format = "C2"
            ' Column 3 is fp. It is selected only for the Id test above and is kept hidden.
            DataGridView4.Columns(3).Visible = False

        Catch ex As Exception
            MessageBox.Show("Error: " & ex.Message)
        End Try

        ' TOTALIZA MOVIMIENTOS DE TICKETS RECARGAS DINERO
        Try
            ' Only tickets with pag = 0 are listed. Their total is later subtracted from the cash
            ' in the drawer.
            Dim sqlQuery As String = "SELECT tickets.para, tickets.conc, tickets.imp FROM tickets WHERE pag = 0 AND fecha >= " & fechaInicioFormateada
            Dim dtTCl As DataTable = New DataTable()

            ' Llamar selectdt para obtener los datos
            dtTCl = selectdt(sqlQuery)

            Dim vendedor As New Lvendedor()
            ' Agregar la columna con el nombre del técnico
            If dtTCl IsNot Nothing Then
                ' Inserting at ordinal 0 shifts the query columns to 1 = para, 2 = conc, 3 = imp.
                ' The widths, headers and the ttickets sum on column 3 all depend on this order.
                dtTCl.Columns.Add("Tecnico", GetType(System.String)).SetOrdinal(0) ' Agrega al principio de la tabla

                For Each row As DataRow In dtTCl.Rows

                    ' A per-row Try lets a failed name lookup mark just that row "Error" and keep
                    ' filling the rest.
                    Try
                        ' Obtener el id desde la fila
                        Dim idVendedor As Integer = Convert.ToInt32(row("para"))

                        ' Llamar a Nom_tec con el valor id
                        Dim nomt As String = vendedor.Nom_tec(idVendedor)

                        ' Asignar el resultado a la nueva columna
                        If Not String.IsNullOrEmpty(nomt) Then
                            row("Tecnico") = nomt
                        Else
                            row("Tecnico") = "No encontrado"
                        End If
                    Catch ex As Exception
                        ' Si Nom_tec lanza una excepción (porque no existe el id), capturamos el error aquí
                        row("Tecnico") = "Error"
                    End Try
                Next
                ' Asegúrate de que los cambios en el DataTable se reflejen en el DataGridView
                dtTCl.AcceptChanges()
                ' Vincular el DataTable al DataGridView
                DataGridView6.DataSource = dtTCl
            End If

            ' Aplicar estilos a las celdas del DataGridView de tickets
            Dim Dat4 As EstiloDatagrid = New EstiloDatagrid(DataGridView6)
            DataGridView6.RowsDefaultCellStyle.BackColor = Color.LightBlue
            DataGridView6.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
            DataGridView6.SelectionMode = DataGridViewSelectionMode.CellSelect
            DataGridView6.Columns(0).Width = 110
            DataGridView6.Columns(2).Width = 220
            DataGridView6.Columns(3).Width = 100
            DataGridView6.Columns(0).HeaderText = "Para (Vendedor)"
            DataGridView6.Columns(2).HeaderText = "Concepto"
            DataGridView6.Columns(3).HeaderText = "Total"
            DataGridView6.Columns(3).DefaultCellStyle.Format = "C2"
            ' Column 1 is the raw para id, now shown by name in Tecnico.
            DataGridView6.Columns(1).Visible = False

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
        ' SUMATORIA TOTAL DE MOVIMIENTOS DE TICKETS RECARGAS DINERO
        ttickets = 0
        ' If dtTCl was Nothing the grid stays unbound, this loop adds nothing, and ttickets stays
        ' 0.
        For Each row As DataGridViewRow In DataGridView6.Rows
            ' Asegúrate de que no estés en una fila nueva que Data Grid View usa internamente.
            If Not row.Cells(0).Value Is Nothing Then
                ' Suma el valor de la columna 4 (índice 3) a la variable de total
                ttickets += row.Cells(3).Value
            End If
        Next

        ' Muestra la suma total en el control
        totalt.Text = ttickets.ToString("c") ' Formatea el número como moneda

        ' totalizacion de pagos acumulados 

        ' Crear la consulta SQL para obtener los pagos desde la fecha de inicio
        Try
            ' pagos.* is followed by forma, so the index-based setup below assumes pagos has
            ' exactly six columns. It expects the amount at index 4, the value compared to 1 at
            ' index 5, and forma at index 6.
            Dim sqlQuery As String = "SELECT pagos.*, f_pago.forma FROM pagos INNER JOIN f_pago ON pagos.fp = f_pago.Id WHERE pagos.fecha >= " & fechaInicioFormateada
            Dim dtPagos As DataTable = New DataTable()

            ' Llamar selectdt para obtener los datos
            dtPagos = selectdt(sqlQuery)

            ' Verificar si se obtuvieron datos y asignarlos al DataGridView
            If dtPagos.Rows.Count > 0 Then
                ' The grid is bound only when there are rows. With none it stays empty, and totpag
                ' and tpc stay 0.
                DataGridView9.DataSource = dtPagos

                ' Aplicar estilos
                Dim Dat8 As EstiloDatagrid = New EstiloDatagrid(DataGridView9)
                DataGridView9.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DataGridView9.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DataGridView9.SelectionMode = DataGridViewSelectionMode.CellSelect

                ' Configurar las columnas
                DataGridView9.Columns(3).Width = 230
                DataGridView9.Columns(4).Width = 100
                DataGridView9.Columns(5).Width = 120

                ' Asignar títulos de columnas
                DataGridView9.Columns(3).HeaderText = "Concepto"
                DataGridView9.Columns(4).HeaderText = "Total"
                DataGridView9.Columns(6).HeaderText = "F. Pago"
                DataGridView9.Columns(4).DefaultCellStyle.Format = "C2"

                ' Ocultar columnas que no se quieren mostrar
                DataGridView9.Columns(0).Visible = False
                DataGridView9.Columns(1).Visible = False
                DataGridView9.Columns(2).Visible = False

                DataGridView9.Columns(5).Visible = False
            End If
        Catch ex As Exception
            ' Manejo de errores
            MessageBox.Show(ex.Message)
        End Try
        ' SUMATORIA TOTAL DE pagos ACUMULAOS - Y PAGOS AL CONTADO
        tpc = 0
        totpag = 0
        ' totpag adds every payment. tpc adds only rows whose column 5 equals 1, and only tpc is
        ' deducted from the drawer.
        For Each row As DataGridViewRow In DataGridView9.Rows
            ' Asegúrate de que no estés en una fila nueva que Data Grid View usa internamente.
            If Not row.Cells(0).Value Is Nothing Then
                ' Suma el valor de la columna 5 (índice 4) a la variable de total
                totpag += row.Cells(4).Value
                ' detecta los pagos si no son de cta cte para restarlos
                If row.Cells(5).Value = 1 Then
                    tpc += row.Cells(4).Value
                End If
            End If
        Next


        ' Muestra la suma total en el control
        Tpag.Text = totpag.ToString("C") ' Formatea el número como moneda

        'totalizacion de ventas por familias
        Try

            Dim sqlQuery As String = "SELECT familias.fam, SUM(prod.imp) AS TotalVenta " _
                         & "FROM prod INNER JOIN familias ON prod.idf = familias.Id " _
                         & "WHERE familias.totaliza = 1 " _
                         & "AND prod.fecha >= " & fechaInicioFormateada & " " _
                         & "GROUP BY familias.fam"

            Dim dtt As DataTable = selectdt(sqlQuery)
            DataGridView10.DataSource = dtt

            ' Aplicar estilos a las celdas del DataGridView
            If DataGridView10.Columns.Count > 1 Then
                Dim Datp7 As EstiloDatagrid = New EstiloDatagrid(DataGridView10)
                DataGridView10.RowsDefaultCellStyle.BackColor = Color.LightBlue
                DataGridView10.AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
                DataGridView10.SelectionMode = DataGridViewSelectionMode.CellSelect
                DataGridView10.Columns(0).Width = 120
                DataGridView10.Columns(1).Width = 120

                ' Asignar títulos de columnas
                DataGridView10.Columns(0).HeaderText = "Familia"
                DataGridView10.Columns(1).HeaderText = "Ventas Totales"
                DataGridView10.Columns(1).DefaultCellStyle.Format = "C2"
            End If

        Catch ex As Exception
            MessageBox.Show("Error al totalizar familias: " & ex.Message)
        End Try

        'TOTAL RECEOS
        Label11.Text = "Total " & Loginp.bt1t
        Label12.Text = "Total " & Loginp.bt2t

        'Total carga BONOS
        Dim Dt1 As DataTable = selectdt("SELECT SUM(prod.imp) AS TotalSum FROM prod WHERE prod.cod = '" & Replace(Replace(Loginp.bt1, "\", "\\"), "'", "''") & "' AND prod.fecha >= " & fechaInicioFormateada)
        Dim totalSale1 As Decimal = 0

        ' SUM over no matching rows returns one row holding NULL, so the DBNull check leaves the
        ' total at 0.
        If Dt1 IsNot Nothing AndAlso Dt1.Rows.Count > 0 AndAlso Not IsDBNull(Dt1.Rows(0)(0)) Then
            ' Convertimos el valor obtenido a Decimal
            totalSale1 = Convert.ToDecimal(Dt1.Rows(0)(0))
        End If

        ' Asignamos el total formateado en el control `Text`
        totalr.Text = totalSale1.ToString("C") ' Formatea como moneda

        'total carga TICKETS
        Dim Dt2 As DataTable = selectdt("SELECT SUM(prod.imp) AS TotalSum FROM prod WHERE prod.cod = '" & Replace(Replace(Loginp.bt2, "\", "\\"), "'", "''") & "' AND prod.fecha >= " & fechaInicioFormateada)
        Dim totalSale2 As Decimal = 0

        If Dt2 IsNot Nothing AndAlso Dt2.Rows.Count > 0 AndAlso Not IsDBNull(Dt2.Rows(0)(0)) Then
            ' Convertimos el valor obtenido a Decimal
            totalSale2 = Convert.ToDecimal(Dt2.Rows(0)(0))
        End If

        ' Asignamos el total formateado en el control `Text`
        TextBox1.Text = totalSale2.ToString("C") ' Formatea como moneda

        'TOTAL en CAJA ------------------------------
        ' 1. Inicializamos la variable que contendrá el total de contado
        tc = 0

        ' 2. Iteramos a través de todas las filas en el DataGridView que contienen las ventas
        For Each row As DataGridViewRow In DataGridView3.Rows
            ' 3. Verificamos que no estamos en una fila nueva automática
            If Not row.Cells(0).Value Is Nothing Then
                ' 4. Comparamos si la forma de pago es "Contado"
                If row.Cells(0).Value = "Contado" Then
                    ' 5. Sumamos el valor de la columna correspondiente (en este caso, el índice 1)
                    tc += row.Cells(1).Value
                End If
            End If
        Next

        ' 6. Mostramos el total sumado en el control `vcont`
        vcont.Text = tc.ToString("C") ' Formatea como moneda

        ' Inicializamos la variable
        tp = 0

        ' 2. Iteramos a través de todas las filas en el DataGridView que contienen los pagos de cuentas corrientes
        For Each row As DataGridViewRow In DataGridView4.Rows
            ' 3. Verificamos que no estamos en una fila nueva automática
            If Not row.Cells(0).Value Is Nothing Then
                ' 4. Comparamos si la forma de pago es "Contado"
                If row.Cells(2).Value = "Contado" Then
                    ' 5. Sumamos el valor de la columna correspondiente (en este caso, el índice 1)
                    tp += row.Cells(1).Value
                End If
            End If
        Next

        ' 6. Mostramos el total sumado en el control `pcont`
        pcont.Text = tp.ToString("C") ' Formatea como moneda

        ' inverguer signos
        tpc = -tpc
        ' Pagos shows minus the payments in tpc, the same amount contado2 subtracts. For example,
        ' payments of 100 (column 5 = 1) and 40 (other) show Pagos as -100 and take 100 off tcaja.
        Tpag.Text = totpag.ToString("C")
        tpg = tpc
        Pagos.Text = tpg.ToString("C")

        totalt.Text = ttickets.ToString("C") 'Formatea el número como moneda
        ' Tickets leave the drawer, so they enter the cash total with a negative sign.
        tt = -ttickets
        tcont.Text = tt.ToString("C")

        ' Example: cash sales 1000 + cash account payments 200 + tickets -150 + tpc -100 gives 950
        ' in the drawer.
        contado2 = tc + tp + tt + tpc
        tcaja.Text = contado2.ToString("C")


    End Sub

    ''' <summary>
    ''' This handler builds the report from the text boxes filled in Load, shows it, and emails it
    ''' when enabled. It then records the closing, closes the form and offers a new shift.
    ''' </summary>
    Private Sub cancel_Click_1(sender As Object, e As EventArgs) Handles cancel.Click
        Dim objMail As MailMessage
        Dim objSmtp As SmtpClient

        Dim ld1 As New Ldatos()
        Dim dr1 As MySqlDataReader = ld1.Selec_dat
        ' If either query returns no row, the email fields keep their previous values.
        If dr1.Read Then
            email2 = dr1("ema")
        End If
        dr1.Close()

        Dim lconf As New Lconfig
        Dim dr2 As MySqlDataReader = lconf.Selec_conf
        If dr2.Read Then
            email = dr2("cuenta")
            host = dr2("host")
            pass = dr2("pass")
            ' The port passes through CStr, so it can be stored as text or as a number. A
            ' non-numeric value throws InvalidCastException here.
            port = CInt(CStr(dr2("port")))
        End If
        dr2.Close()

        'efectivo
        fptotal = ""

        ' Recorrer cada fila del DataGridView
        For Each row As DataGridViewRow In DataGridView3.Rows
            ' Verificamos que la fila tenga datos en la primera celda (forma de pago)
            If Not row.Cells(0).Value Is Nothing Then
                ' Acumulamos la información de la forma de pago y el total
                fptotal += "Total de ventas " & row.Cells(0).Value & " = $ " & CDbl(row.Cells(1).Value) & Chr(13) & Chr(10)

            End If
        Next

        'familias

        famtotal = ""

        ' Recorrer cada fila del DataGridView
        For Each row As DataGridViewRow In DataGridView10.Rows
            ' Verificamos que la fila tenga datos en la primera celda (familia)
            If Not row.Cells(0).Value Is Nothing Then
                ' Acumulamos la información de la familia y el total
                famtotal += "Total de ventas " & row.Cells(0).Value & " = $ " & CDbl(row.Cells(1).Value) & Chr(13) & Chr(10)
            End If
        Next

        ' Creamos el cuerpo del mensaje
        objMail = New MailMessage
        objSmtp = New SmtpClient

        ' Chr(13) & Chr(10) ends each line with CRLF.
        txtmessage = "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               "Vendedor : " & Loginp.id & " - " & Loginp.nombre & Chr(13) & Chr(10) &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               "Cierre de Turno : " & DateTime.Now.ToShortDateString & " " & DateTime.Now.ToLongTimeString & Chr(13) & Chr(10) &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               fptotal &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               "Total de Ventas : " & totalv.Text & Chr(13) & Chr(10) &
               "Total Pagos en Cuentas Cte : " & totalp.Text & Chr(13) & Chr(10) &
               "Total Ticket : " & totalt.Text & Chr(13) & Chr(10) &
               "Total Pagos : " & Tpag.Text & Chr(13) & Chr(10) &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               "Ventas al Contado : " & vcont.Text & Chr(13) & Chr(10) &
               "Pago a Cuenta Cte al contado : " & pcont.Text & Chr(13) & Chr(10) &
               "Tickets : " & tcont.Text & Chr(13) & Chr(10) &
               "Pagos al Contado : " & Pagos.Text & Chr(13) & Chr(10) &
               "Total efectivo en Caja : " & tcaja.Text & Chr(13) & Chr(10) &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               "Total " & Loginp.bt1 & " : " & totalr.Text & Chr(13) & Chr(10) &
               "Total " & Loginp.bt2 & " : " & TextBox1.Text & Chr(13) & Chr(10) &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               "Totales por Familias" & Chr(13) & Chr(10) &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10) &
               famtotal &
               "---------------------------------------------------------------------" & Chr(13) & Chr(10)

        MsgBox(txtmessage)

        ' When ema is not 1, no mail is sent and the closing is recorded directly.
        If Loginp.ema = 1 Then
            ' Llenamos las propiedades del mensaje
            objMail.From = New MailAddress(email)
            With objMail
                .To.Add(email2)
                .Body = txtmessage
                .Subject = "Cierre de Caja"
                .Priority = MailPriority.Normal
            End With

            ' Indicamos el servidor SMTP
            With objSmtp
                .EnableSsl = True
                .Port = port
                .Host = host
                ' Send runs inside the Try below. If it throws, the error is shown and the
                ' closing is still recorded.
                .Credentials = New NetworkCredential(email, pass)
                Try
                    ' Enviamos el mensaje
                    objSmtp.Send(objMail)

                    ' Mostramos un mensaje de confirmación
                    MessageBox.Show("El cierre de Caja ha sido enviado por email.", "Correo enviado", MessageBoxButtons.OK)
                Catch ex As Exception
                    MessageBox.Show("Error: " & ex.Message, "Error al enviar correo", MessageBoxButtons.OK)
                End Try
            End With
        End If
        objMail.Dispose()
        objSmtp.Dispose()

        Dim li As New Lcierre
        ' This stores the total of all payment methods together with the full report text.
        li.Insertar_caja(tventas, txtmessage)
        Dim lu As New Lcierre
        lu.Update_log()
        ' The form closes before the prompt appears. Answering Yes restarts the application, and
        ' answering No runs End, which stops it at once.
        Me.Close()
        Dim respuesta As Integer = MsgBox("Ingreso nuevo Turno?", MsgBoxStyle.YesNo)
        If respuesta = MsgBoxResult.Yes Then
            Application.Restart()
            Application.ExitThread()

        Else
            End

        End If

    End Sub

End Class
