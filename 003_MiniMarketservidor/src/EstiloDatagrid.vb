' Applies one fixed look to a WinForms DataGridView. It sets single full-row selection, hides the
' add row and row headers, sets a grid-wide cell style with alternating row colors and makes the
' headers bold and centered. It then gives each column a style chosen from its ValueType. Both the
' grid-taking constructor and EstiloSimple do this work, and EstiloSimple returns the same grid it
' changed. Column styles reach only columns present at call time, so it must run after the grid
' has its columns, for example after its DataSource is bound.
Imports System.Windows.Forms
Imports System.Drawing

Public Class EstiloDatagrid
    Sub New()
    End Sub

    Sub New(ByVal dg As DataGridView)
        ' Styling happens during construction, so New EstiloDatagrid(grid) is enough; the instance
        ' keeps no state afterwards.
        EstiloSimple(dg)
    End Sub

    Public Function EstiloSimple(ByVal dg As DataGridView)
        '-------Propiedades generales del Datagrid----------
        dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dg.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        dg.MultiSelect = False
        dg.AllowUserToAddRows = False
        dg.RowHeadersVisible = False
        dg.EnableHeadersVisualStyles = False

        '--------Estilo para celdas--------------

        Dim estilocelda As New DataGridViewCellStyle
        estilocelda.BackColor = Color.Silver
        estilocelda.ForeColor = Color.Black
        estilocelda.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        estilocelda.Alignment = DataGridViewContentAlignment.MiddleLeft
        estilocelda.NullValue = "--"
        estilocelda.SelectionBackColor = Color.Green
        estilocelda.SelectionForeColor = Color.White
        estilocelda.WrapMode = DataGridViewTriState.False

        '-------Estilos alternos-------------

        dg.DefaultCellStyle = estilocelda
        With dg
            ' In WinForms style inheritance, row and alternating-row styles outrank
            ' DefaultCellStyle, so data rows alternate LightGreen and LightGray and the Silver
            ' above never shows as a background.
            .RowsDefaultCellStyle.BackColor = Color.LightGreen
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        End With


        '---------Estilo para encabezados--------------------

        'Poner a false la propiedad EnableHeadersVisualStyles para cambiar el backcolor
        Dim encabezado As New DataGridViewCellStyle

        encabezado.BackColor = Color.Gray
        encabezado.ForeColor = Color.Black
        encabezado.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        encabezado.Alignment = DataGridViewContentAlignment.MiddleCenter

        dg.ColumnHeadersDefaultCellStyle = encabezado

        '----------Verificar tipo de dato de columnas-------------------

        Dim celdatexto As New DataGridViewCellStyle
        celdatexto.Alignment = DataGridViewContentAlignment.MiddleLeft
        celdatexto.WrapMode = DataGridViewTriState.False

        Dim celdafecha As New DataGridViewCellStyle
        celdafecha.Format = "dd/MM/yyyy"
        celdafecha.NullValue = "Sin Fecha"
        celdafecha.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim celdaentero As New DataGridViewCellStyle
        celdaentero.NullValue = "0"
        celdaentero.Alignment = DataGridViewContentAlignment.MiddleCenter

        'Si la columna es de tipo double o decimal formatear con separadores de miles y dos decimales
        Dim celdadoble As New DataGridViewCellStyle
        ' Custom format using the current culture's separators: under en-US, 1234.5 shows as
        ' 1,234.50, and 0.5 as .50 because the integer-part # drops the leading zero.
        celdadoble.Format = "#,#.#0"
        celdadoble.Alignment = DataGridViewContentAlignment.MiddleRight

        ' The Ifs are independent, but a column has only one ValueType, so at most one matches;
        ' Long, Boolean and other types keep the grid-wide style.
        For Each col As DataGridViewColumn In dg.Columns

            If col.ValueType Is GetType(String) Then
                col.DefaultCellStyle = celdatexto
            End If

            If col.ValueType Is GetType(Date) Then
                col.DefaultCellStyle = celdafecha
                ' DisplayedCells fits the date column's width to the header and the rows currently
                ' on screen.
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If

            If col.ValueType Is GetType(Integer) Then
                col.DefaultCellStyle = celdaentero
            End If

            If col.ValueType Is GetType(Double) Then
                col.DefaultCellStyle = celdadoble
            End If

            If col.ValueType Is GetType(Decimal) Then
                col.DefaultCellStyle = celdadoble
            End If

        Next

        Return dg
    End Function
End Class
