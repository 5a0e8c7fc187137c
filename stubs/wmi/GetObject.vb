' Stand-in for Windows Management Instrumentation as reached through GetObject("winmgmts:..."),
' which throws "Cannot create ActiveX component." under Mono. Compiled into the program only
' when it is not built on Windows (see src/zenrovex.vbproj). The project's root namespace puts
' this module in zenrovex, and a module member of the enclosing namespace is found before the
' imported Microsoft.VisualBasic.Interaction.GetObject, so generale.CpuId reaches it unchanged.
' Only "Select * from Win32_Processor" and its ProcessorId are answered; every other path goes
' to the original GetObject.
Public Module WmiStandIn

    Public Function GetObject(Optional percorso As String = Nothing, Optional classe As String = Nothing) As Object
        If percorso IsNot Nothing AndAlso percorso.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
            Return New ServizioWmi()
        End If
        Return Microsoft.VisualBasic.Interaction.GetObject(percorso, classe)
    End Function

    Public Class ServizioWmi
        Public Function ExecQuery(query As String) As Object
            If query.Replace(" ", "").Equals("Select*fromWin32_Processor", StringComparison.OrdinalIgnoreCase) Then
                Return ProcessoriLinux()
            End If
            Throw New NotSupportedException("WMI stand-in: query not supported: " & query)
        End Function
    End Class

    Public Class ProcessoreWmi
        Public Property ProcessorId As String
    End Class

    ' One entry per physical processor ("physical id" in /proc/cpuinfo; logical CPUs of the same
    ' package are one Win32_Processor, as on Windows), whose ProcessorId is that number in 16 hex
    ' digits, the same at every run. Without the field there is one processor, 0.
    Public Function ProcessoriLinux() As List(Of ProcessoreWmi)
        Dim righe = If(System.IO.File.Exists("/proc/cpuinfo"), System.IO.File.ReadAllLines("/proc/cpuinfo"), New String() {})
        Dim pacchetti = righe.Where(Function(r) r.StartsWith("physical id")).Select(Function(r) CLng(r.Split(":"c)(1))).Distinct.DefaultIfEmpty(0)
        Return pacchetti.Select(Function(p) New ProcessoreWmi With {.ProcessorId = p.ToString("X16")}).ToList
    End Function
End Module
