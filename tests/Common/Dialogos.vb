Imports System.Reflection

''' <summary>
''' Closes every message box a test reaches and records its text, so no modal dialog hangs a run.
''' A WinForms timer ticks inside the modal loop of the dialog it then closes. A box closed this
''' way returns Cancel; one whose text starts with a key of Respuestas gets that answer instead.
''' </summary>
Public Module Dialogos
    Public ReadOnly Vistos As New List(Of String)
    ''' <summary>Answers for the boxes whose text holds the key (e.g. Yes); any other box is closed.</summary>
    Public ReadOnly Respuestas As New Dictionary(Of String, DialogResult)
    Private reloj As Timer

    Public Sub Vigilar()
        Vistos.Clear()
        Respuestas.Clear()
        If reloj IsNot Nothing Then reloj.Dispose()
        reloj = New Timer With {.Interval = 100}
        AddHandler reloj.Tick, AddressOf Revisar
        reloj.Start()
    End Sub

    Private Sub Revisar(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If f.GetType().Name <> "MessageBoxForm" Then Continue For
            Dim campo As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim texto As String = CStr(campo.GetValue(f))
            Vistos.Add(texto)
            Dim clave As String = Respuestas.Keys.FirstOrDefault(Function(k) texto.Contains(k))
            If clave Is Nothing Then f.Close() Else f.DialogResult = Respuestas(clave)
        Next
    End Sub

    Public Function Ultimo() As String
        Return If(Vistos.Count = 0, "", Vistos(Vistos.Count - 1))
    End Function
End Module

Public Module Esperas
    ''' <summary>Lets the forms run until the condition holds; fails the test after the time given.</summary>
    Public Sub Esperar(condicion As Func(Of Boolean), Optional segundos As Integer = 30)
        Dim limite As DateTime = DateTime.Now.AddSeconds(segundos)
        While Not condicion()
            If DateTime.Now > limite Then Throw New TimeoutException("La condición no se cumplió en " & segundos & " s")
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        End While
    End Sub

    Public Function Abierto(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault()
    End Function

    ''' <summary>
    ''' Closes every form the program left open, then lets the messages still queued run out (the quit
    ''' that Application.Exit or Restart posts would otherwise end the next test's first dialog), so
    ''' the next test starts with none.
    ''' </summary>
    Public Sub CerrarFormularios()
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            f.Dispose()
        Next
        For i As Integer = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(50)
        Next
    End Sub
End Module
