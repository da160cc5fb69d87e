' Styles a DataGridView with the same selection rules, colours, fonts and per-column formatting by
' ValueType as EstiloDatagrid. The one difference is that the grid-wide null text is empty instead
' of --. Constructing it with a grid styles that grid immediately, and EstiloSimple can be called
' again on any grid.
Imports System.Windows.Forms
Public Class EstiloDatagridpro
    Public Sub New()
    End Sub
    Public Sub New(dg As DataGridView)
        EstiloSimple(dg)
    End Sub
    ''' <summary>
    ''' Hands back the grid passed in, as Object. The column loop sees only columns already present,
    ''' so call this after the grid's columns have been created.
    ''' </summary>
    Public Function EstiloSimple(dg As DataGridView)
        dg.SelectionMode = DataGridViewSelectionMode.FullRowSelect
        dg.AutoSizeRowsMode = DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
        dg.MultiSelect = False
        dg.AllowUserToAddRows = False
        dg.RowHeadersVisible = False
        dg.EnableHeadersVisualStyles = False
        Dim estilocel As New DataGridViewCellStyle
        estilocel.BackColor = Color.Silver
        estilocel.ForeColor = Color.Black
        estilocel.Font = New Font("Microsoft Sans Serif", 8, FontStyle.Regular)
        estilocel.Alignment = DataGridViewContentAlignment.MiddleLeft
        ' Null values in columns without their own null text, including text and decimal columns,
        ' appear blank here.
        estilocel.NullValue = ""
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
            ' A null or DBNull date cell reads Sin Fecha instead of the blank text inherited from
            ' the grid.
            .NullValue = "Sin Fecha"
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        Dim estiloEnteros As New DataGridViewCellStyle
        With estiloEnteros
            ' A null integer shows 0, which cannot be told apart on screen from a stored zero.
            .NullValue = "0"
            .Alignment = DataGridViewContentAlignment.MiddleCenter
        End With
        Dim estiloDecimal As New DataGridViewCellStyle
        With estiloDecimal
            .Format = "#,#.#0"
            .Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        For Each col As DataGridViewColumn In dg.Columns
            If col.ValueType Is GetType(System.String) Then
                col.DefaultCellStyle = estiloString
            End If
            If col.ValueType Is GetType(System.DateTime) Then
                col.DefaultCellStyle = estiloFecha
                ' Date columns size their width to the cells currently on screen; other columns
                ' keep whatever AutoSizeMode they already had.
                col.AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            End If
            If col.ValueType Is GetType(System.Int32) Then
                col.DefaultCellStyle = estiloEnteros
            End If
            If col.ValueType Is GetType(System.Double) Then
                col.DefaultCellStyle = estiloDecimal
            End If
            If col.ValueType Is GetType(System.Decimal) Then
                col.DefaultCellStyle = estiloDecimal
            End If
        Next
        Return dg
    End Function
End Class
