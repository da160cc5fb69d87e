Imports System.Reflection

''' <summary>
''' Raises a control's event the way the user's action does, through the control's own protected
''' On&lt;Event&gt; method, for events a test cannot cause with PerformClick or a Text change: a grid
''' click, a key press, a combo choice, focus leaving a box.
''' </summary>
Public Module Eventos
    Public Sub Lanzar(control As Control, evento As String, Optional datos As EventArgs = Nothing)
        Dim metodo As MethodInfo = control.GetType().GetMethods(BindingFlags.NonPublic Or BindingFlags.Instance).
            First(Function(m) m.Name = "On" & evento AndAlso m.GetParameters().Length = 1)
        metodo.Invoke(control, {If(datos, EventArgs.Empty)})
    End Sub

    ''' <summary>Presses a key in a control (KeyDown).</summary>
    Public Sub Pulsar(control As Control, tecla As Keys)
        Lanzar(control, "KeyDown", New KeyEventArgs(tecla))
    End Sub

    ''' <summary>Makes row i the grid's current row and clicks it.</summary>
    Public Sub ClicFila(grilla As DataGridView, i As Integer, Optional evento As String = "Click")
        grilla.CurrentCell = grilla.Rows(i).Cells.Cast(Of DataGridViewCell).First(Function(c) c.Visible)
        Lanzar(grilla, evento)
    End Sub

    ''' <summary>Chooses a value in a bound combo as the user does (SelectionChangeCommitted).</summary>
    Public Sub Elegir(combo As ComboBox, valor As Object)
        combo.SelectedValue = valor
        Lanzar(combo, "SelectionChangeCommitted")
    End Sub
End Module
