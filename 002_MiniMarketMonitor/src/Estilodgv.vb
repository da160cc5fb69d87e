' Gives a DataGridView the same selection behaviour, colours, fonts and -- null text as
' EstiloDatagrid, but its column pass handles only String and Int32 columns. Date, Double and
' Decimal columns get no format, alignment or auto-size here. They therefore show unformatted
' values with the grid's left alignment.
Imports System.Windows.Forms
Public Class Estilodgv
    Public Sub New()
    End Sub
    Public Sub New(dg As DataGridView)
        Estilodg(dg)
    End Sub
    ''' <summary>
    ''' Returns the given grid as Object; the constructor that takes a grid calls this and ignores
    ''' the result.
    ''' </summary>
    Public Function Estilodg(dg As DataGridView)
        dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dg.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        dg.MultiSelect = False
        dg.AllowUserToAddRows = False
        dg.RowHeadersVisible = False
        ' Without this, the system visual style would override the header back colour and font
        ' chosen below.
        dg.EnableHeadersVisualStyles = False
        Dim estilocel As New DataGridViewCellStyle
        estilocel.BackColor = Color.Silver
        estilocel.ForeColor = Color.Black
        estilocel.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        estilocel.Alignment = DataGridViewContentAlignment.MiddleLeft
        estilocel.NullValue = "--"
        estilocel.SelectionBackColor = Color.Green
        estilocel.SelectionForeColor = Color.White
        estilocel.WrapMode = DataGridViewTriState.False
        dg.DefaultCellStyle = estilocel
        With dg
            .RowsDefaultCellStyle.BackColor = Color.LightGreen
            .AlternatingRowsDefaultCellStyle.BackColor = Color.LightGray
        End With
        Dim estiloheader As New DataGridViewCellStyle
        estiloheader.BackColor = Color.Gray
        estiloheader.ForeColor = Color.Black
        estiloheader.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Bold)
        estiloheader.Alignment = DataGridViewContentAlignment.MiddleCenter
        dg.ColumnHeadersDefaultCellStyle = estiloheader
        Dim estiloString As New DataGridViewCellStyle
        estiloString.Alignment = DataGridViewContentAlignment.MiddleLeft
        estiloString.WrapMode = DataGridViewTriState.False
        Dim estiloFecha As New DataGridViewCellStyle
        With estiloFecha
            .Format = "dd/MM/yyyy"
            .NullValue = "Sin Fecha"
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        Dim estiloEnteros As New DataGridViewCellStyle
        With estiloEnteros
            .NullValue = "0"
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        ' The checks are independent, and a column has a single ValueType, so at most one style
        ' lands on it; columns added after this call stay unstyled.
        For Each col As DataGridViewColumn In dg.Columns
            If col.ValueType Is GetType(System.String) Then
                col.DefaultCellStyle = estiloString
            End If
            If col.ValueType Is GetType(System.Int32) Then
                col.DefaultCellStyle = estiloEnteros
            End If
        Next
        Return dg
    End Function
End Class
