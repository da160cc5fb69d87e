' Stand-in for WMI through System.Management (a Windows service; Mono's System.Management throws
' NotImplementedException): Win32_Processor and Win32_ComputerSystemProduct answer with this
' machine's facts from /proc and /sys. MM_CPUID, where set, gives the processor id.
Imports System.IO

Namespace Global.System.Management

    Public Class ManagementObject
        Implements IDisposable

        Private ReadOnly valores As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ParamArray pares As String())
            For i As Integer = 0 To pares.Length - 2 Step 2
                valores(pares(i)) = pares(i + 1)
            Next
        End Sub

        Default Public ReadOnly Property Item(nombre As String) As Object
            Get
                Dim valor As Object = Nothing
                ' An unknown property name gives Nothing here, unlike WMI, which throws
                ' ManagementException.
                valores.TryGetValue(nombre, valor)
                Return valor
            End Get
        End Property

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
        Implements IDisposable

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

    Public Class ManagementClass
        Implements IDisposable

        Private ReadOnly clase As String

        Public Sub New(path As String)
            clase = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Dim lista As New ManagementObjectCollection
            ' An unknown class gives an empty collection here, where WMI raises an invalid-class
            ' error.
            Select Case clase
                Case "Win32_Processor"
                    lista.Add(New ManagementObject("Name", CampoCpuinfo("model name"), "ProcessorID", IdProcesador()))
                Case "Win32_ComputerSystemProduct"
                    lista.Add(New ManagementObject("UUID", IdMaquina().ToUpperInvariant()))
            End Select
            Return lista
        End Function

        Private Shared Function IdProcesador() As String
            Dim propio As String = Environment.GetEnvironmentVariable("MM_CPUID")
            If Not String.IsNullOrEmpty(propio) Then Return propio
            ' ProcessorID is cut from the machine id rather than read from the processor.
            Return IdMaquina().Substring(0, 16).ToUpperInvariant()
        End Function

        Private Shared Function IdMaquina() As String
            For Each archivo In {"/sys/class/dmi/id/product_uuid", "/etc/machine-id", "/var/lib/dbus/machine-id"}
                Try
                    Dim texto As String = File.ReadAllText(archivo).Trim()
                    If texto.Length >= 16 Then Return texto
                Catch
                End Try
            Next
            Return "0000000000000000"
        End Function

        Private Shared Function CampoCpuinfo(campo As String) As String
            For Each linea In File.ReadLines("/proc/cpuinfo")
                If linea.StartsWith(campo) Then Return linea.Substring(linea.IndexOf(":"c) + 1).Trim()
            Next
            Return ""
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
        End Sub
    End Class

End Namespace
