''' <summary>
''' Calls load CoreSys.dll on first use; if it is missing they throw DllNotFoundException.
''' </summary>
Module modCoreSys

    ' Importar la función de la DLL nativa
    <Runtime.InteropServices.DllImport("CoreSys.dll", CallingConvention:=Runtime.InteropServices.CallingConvention.StdCall)>
    Public Function SumarNumeros(ByVal a As Integer, ByVal b As Integer) As Integer
    End Function
End Module
