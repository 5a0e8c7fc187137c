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
    ' package are one Win32_Processor, as on Windows). The id is built the way Windows builds
    ' ProcessorId on x86: 8 hex digits of the CPUID(1) EDX feature bits, rebuilt from the "flags"
    ' names, then 8 hex digits of the CPUID(1) EAX signature, rebuilt from "cpu family", "model"
    ' and "stepping". Example: family 6, model 167, stepping 1, usual flags -> "1F8BFBFF000A0671".
    ' Without those fields (other architectures) the id is 16 hex digits from two 32-bit FNV-1a
    ' hashes of the block's identifying lines (forwards and reversed). Either way it stays the same across runs.
    Public Function ProcessoriLinux() As List(Of ProcessoreWmi)
        Dim risultato As New List(Of ProcessoreWmi)
        Dim visti As New List(Of String)
        Dim testo = If(System.IO.File.Exists("/proc/cpuinfo"), System.IO.File.ReadAllText("/proc/cpuinfo"), "")
        For Each blocco In testo.Split(New String() {vbLf & vbLf}, StringSplitOptions.RemoveEmptyEntries)
            Dim campi As New Dictionary(Of String, String)
            For Each riga In blocco.Split(ChrW(10))
                Dim p = riga.IndexOf(":"c)
                If p > 0 Then campi(riga.Substring(0, p).Trim) = riga.Substring(p + 1).Trim
            Next
            If campi.Count = 0 Then Continue For
            Dim pacchetto = If(campi.ContainsKey("physical id"), campi("physical id"), "0")
            If visti.Contains(pacchetto) Then Continue For
            visti.Add(pacchetto)
            risultato.Add(New ProcessoreWmi With {.ProcessorId = IdProcessore(campi)})
        Next
        Return risultato
    End Function

    Private Function IdProcessore(campi As Dictionary(Of String, String)) As String
        If campi.ContainsKey("cpu family") AndAlso campi.ContainsKey("model") AndAlso campi.ContainsKey("stepping") Then
            ' CPUID(1) EDX bit names, bit 0 first; "" marks reserved bits.
            Dim nomi = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep",
                        "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi",
                        "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}
            Dim flags = If(campi.ContainsKey("flags"), campi("flags"), "").Split(" "c)
            Dim edx As UInteger = 0
            For b = 0 To 31
                If nomi(b) <> "" AndAlso flags.Contains(nomi(b)) Then edx = edx Or (1UI << b)
            Next
            Dim famiglia = CUInt(Val(campi("cpu family")))
            Dim modello = CUInt(Val(campi("model")))
            Dim eax As UInteger = CUInt(Val(campi("stepping"))) And &HFUI
            If famiglia >= 15 Then
                eax = eax Or (&HFUI << 8) Or ((famiglia - 15UI) << 20)
            Else
                eax = eax Or (famiglia << 8)
            End If
            If famiglia = 6 OrElse famiglia >= 15 Then
                eax = eax Or ((modello And &HFUI) << 4) Or ((modello >> 4) << 16)
            Else
                eax = eax Or ((modello And &HFUI) << 4)
            End If
            Return edx.ToString("X8") & eax.ToString("X8")
        End If
        Dim testo = ""
        For Each chiave In {"vendor_id", "model name", "Hardware", "CPU implementer", "CPU architecture", "CPU variant", "CPU part", "CPU revision", "Serial"}
            testo &= If(campi.ContainsKey(chiave), campi(chiave), "") & ";"
        Next
        Return Fnv32(testo, 2166136261UL).ToString("X8") & Fnv32(StrReverse(testo), 2166136261UL).ToString("X8")
    End Function

    ' 32-bit FNV-1a, kept in a ULong so the product never overflows (VB checks overflow).
    Private Function Fnv32(testo As String, h As ULong) As ULong
        For Each c In testo
            h = ((h Xor CULng(AscW(c))) * 16777619UL) And &HFFFFFFFFUL
        Next
        Return h
    End Function
End Module
