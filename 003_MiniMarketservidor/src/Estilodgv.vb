' Applies the shared grid look to a DataGridView: single full-row selection, alternating row
' colors, gray bold headers and "--" for nulls. Only String and Integer columns get
' column-specific styles. Date, Double and Decimal columns stay on the grid-wide style, so they
' use default formatting with no fixed date pattern or thousands separator. The grid-taking
' constructor calls Estilodg immediately, and Estilodg returns the same grid.
Imports System.Windows.Forms
Imports System.Drawing

Public Class Estilodgv

#Region "monitor"
    Sub New()

    End Sub

    Sub New(ByVal dg As DataGridView)
        ' Construction alone styles the grid; the instance holds nothing afterwards.
        Estilodg(dg)
    End Sub

    Public Function Estilodg(ByVal dg As DataGridView)
        '-------Propiedades generales del Datagrid----------
        dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dg.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        dg.MultiSelect = False
        dg.AllowUserToAddRows = False
        dg.RowHeadersVisible = False
        ' Must stay False so the gray header BackColor set below is used instead of the system
        ' theme.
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
            .RowsDefaultCellStyle.BackColor = Color.LightGreen
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        End With


        '---------Estilo para encabezados--------------------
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
        ' Integer nulls show "0" rather than the grid's "--", so an empty count reads as zero.
        celdaentero.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Only columns present now are styled; call Estilodg again after columns are added or the
        ' grid is rebound.
        For Each col As DataGridViewColumn In dg.Columns

            If col.ValueType Is GetType(String) Then
                col.DefaultCellStyle = celdatexto
            End If

            If col.ValueType Is GetType(Integer) Then
                col.DefaultCellStyle = celdaentero
            End If

        Next

        Return dg

    End Function
#End Region

End Class
