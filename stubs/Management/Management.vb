' Stand-in for WMI (System.Management), whose Mono build only throws NotImplementedException.
' It answers the one query REMS makes, Win32_Processor's ProcessorId, from this machine's
' /proc/cpuinfo. Only the members that REMS calls are here.

Namespace System.Management

    Public Class ManagementException
        Inherits Exception

        Public Sub New(ByVal message As String)
            MyBase.New(message)
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly properties As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                If Not properties.ContainsKey(propertyName) Then Throw New ManagementException("Not found")
                Return properties(propertyName)
            End Get
        End Property

        Friend Sub Add(ByVal propertyName As String, ByVal value As Object)
            properties(propertyName) = value
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits List(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly className As String

        Public Sub New(ByVal scope As String, ByVal queryString As String)
            className = Regex.Match(queryString, "\bFROM\s+(\w+)", RegexOptions.IgnoreCase).Groups(1).Value
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            If Not className.Equals("Win32_Processor", StringComparison.OrdinalIgnoreCase) Then
                Throw New ManagementException("Invalid class")
            End If
            Dim result As New ManagementObjectCollection
            ' One object a physical processor, as WMI gives.
            For Each block As String In Regex.Split(File.ReadAllText("/proc/cpuinfo"), "\n\s*\n")
                Dim fields As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
                For Each m As Match In Regex.Matches(block, "^([^:\n]+?)\s*:[ \t]*(.*)$", RegexOptions.Multiline)
                    fields(m.Groups(1).Value) = m.Groups(2).Value
                Next
                Dim id As String = ProcessorId(fields)
                If id IsNot Nothing AndAlso Not result.Exists(Function(o) o("ProcessorId").Equals(id)) Then
                    Dim processor As New ManagementObject
                    processor.Add("ProcessorId", id)
                    result.Add(processor)
                End If
            Next
            Return result
        End Function

        ' Bits 0 to 31 of CPUID leaf 1's EDX, as /proc/cpuinfo names them (Nothing: reserved).
        Private Shared ReadOnly edxFlags As String() = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", Nothing, "sep", "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", Nothing, "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}

        ' On x86, WMI's ProcessorId is CPUID leaf 1's EDX then EAX (the signature); on Arm the
        ' main ID register takes EAX's place. Nothing for a block that is no processor.
        Private Shared Function ProcessorId(ByVal fields As Dictionary(Of String, String)) As String
            If fields.ContainsKey("cpu family") Then
                Dim family As Integer = CInt(fields("cpu family"))
                Dim model As Integer = CInt(fields("model"))
                Dim stepping As Integer = CInt(fields("stepping"))
                Dim eax As Long = stepping Or (model And &HF) << 4 Or Math.Min(family, &HF) << 8 Or (model >> 4) << 16 Or Math.Max(family - &HF, 0) << 20
                Dim flags As New HashSet(Of String)(fields("flags").Split(" "c))
                Dim edx As Long = 0
                For bit As Integer = 0 To 31
                    If edxFlags(bit) IsNot Nothing AndAlso flags.Contains(edxFlags(bit)) Then edx = edx Or (1L << bit)
                Next
                Return edx.ToString("X8") & eax.ToString("X8")
            ElseIf fields.ContainsKey("CPU implementer") Then
                Dim midr As Long = Convert.ToInt64(fields("CPU implementer"), 16) << 24 Or Convert.ToInt64(fields("CPU variant"), 16) << 20 Or &HFL << 16 Or Convert.ToInt64(fields("CPU part"), 16) << 4 Or CLng(fields("CPU revision"))
                Return "00000000" & midr.ToString("X8")
            End If
            Return Nothing
        End Function
    End Class

End Namespace
