' Stand-in für System.Management (WMI), das unter Mono NotImplementedException wirft.
' Nur die Teile, die das Programm aufruft: ManagementClass(Name).GetInstances (Module1.Bereinigung.vb,
' Identifier), ManagementObjectSearcher(Abfrage).Get (frmEinstellung.Webseiten.vb, IP-Adressen),
' ManagementObjectCollection (For Each), ManagementObject(Eigenschaft) und GetPropertyValue.
' Die Antworten kommen von diesem Rechner: Win32_Processor aus /proc/cpuinfo, Win32_DiskDrive
' aus der Machine-ID, Win32_NetworkAdapterConfiguration aus den Netzwerkschnittstellen.
Imports System.Collections.Generic

Namespace Global.System.Management

    Public Class ManagementObject
        Private ReadOnly werte As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal ParamArray paare() As Object)
            For i As Integer = 0 To paare.Length - 2 Step 2
                werte(CStr(paare(i))) = paare(i + 1)
            Next
        End Sub

        ' Eine Eigenschaft ohne Wert (wie UniqueId unter Windows meist) gibt Nothing.
        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return GetPropertyValue(propertyName)
            End Get
        End Property

        Public Function GetPropertyValue(ByVal propertyName As String) As Object
            Dim wert As Object = Nothing
            ' A name the object does not carry gives Nothing in this stub, unlike
            ' System.Management, which throws ManagementException for an unknown property.
            werte.TryGetValue(propertyName, wert)
            Return wert
        End Function
    End Class

    Public Class ManagementObjectCollection
        Implements IEnumerable

        Private ReadOnly objekte As List(Of ManagementObject)

        Friend Sub New(ByVal objekte As List(Of ManagementObject))
            Me.objekte = objekte
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return objekte.GetEnumerator()
        End Function
    End Class

    Public Class ManagementClass
        Private ReadOnly klasse As String

        Public Sub New(ByVal path As String)
            klasse = path
        End Sub

        Public Function GetInstances() As ManagementObjectCollection
            Return New ManagementObjectCollection(WmiKlassen.Instanzen(klasse))
        End Function
    End Class

    ' Versteht "SELECT * FROM Klasse" mit höchstens einer Bedingung "WHERE Eigenschaft = Wert".
    Public Class ManagementObjectSearcher
        Private ReadOnly abfrage As String

        Public Sub New(ByVal queryString As String)
            abfrage = queryString
        End Sub

        Public Function [Get]() As ManagementObjectCollection
            Dim m As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(abfrage, _
                "FROM\s+(\w+)(?:\s+WHERE\s+(\w+)\s*=\s*'?([^']*?)'?\s*)?$", Text.RegularExpressions.RegexOptions.IgnoreCase)
            ' A query the pattern does not match leaves group 1 empty, so it yields an empty
            ' collection here, where WMI throws ManagementException for an invalid query.
            Dim objekte As List(Of ManagementObject) = WmiKlassen.Instanzen(m.Groups(1).Value)
            If m.Groups(2).Success Then
                objekte = objekte.FindAll(Function(o) String.Equals(Convert.ToString(o(m.Groups(2).Value)), m.Groups(3).Value, StringComparison.OrdinalIgnoreCase))
            End If
            Return New ManagementObjectCollection(objekte)
        End Function
    End Class

    Friend Module WmiKlassen

        ' Die Bits der CPUID-Merkmale in EDX, so wie /proc/cpuinfo sie unter "flags" nennt.
        Private ReadOnly edxMerkmale() As String = {"fpu", "vme", "de", "pse", "tsc", "msr", "pae", "mce", "cx8", "apic", "", "sep", _
            "mtrr", "pge", "mca", "cmov", "pat", "pse36", "pn", "clflush", "", "dts", "acpi", "mmx", "fxsr", "sse", "sse2", "ss", "ht", "tm", "ia64", "pbe"}

        Friend Function Instanzen(ByVal klasse As String) As List(Of ManagementObject)
            Dim liste As New List(Of ManagementObject)
            ' A class name not listed below gives an empty collection in this stub, whereas WMI
            ' throws ManagementException for an invalid class.
            Select Case klasse.ToLowerInvariant()
                Case "win32_processor"
                    liste.Add(New ManagementObject("ProcessorId", ProzessorId(), "UniqueId", Nothing))
                Case "win32_diskdrive"
                    liste.Add(New ManagementObject("Signature", DatenträgerSignatur()))
                Case "win32_networkadapterconfiguration"
                    ' Only adapters that are up, not loopback and have an IPv4 address are listed,
                    ' and IPAddress holds only IPv4; Windows also lists the other adapters, with
                    ' IPEnabled false, and includes IPv6 addresses.
                    For Each ni As Net.NetworkInformation.NetworkInterface In Net.NetworkInformation.NetworkInterface.GetAllNetworkInterfaces()
                        If ni.NetworkInterfaceType = Net.NetworkInformation.NetworkInterfaceType.Loopback Then Continue For
                        If ni.OperationalStatus <> Net.NetworkInformation.OperationalStatus.Up Then Continue For
                        Dim adressen As New List(Of String)
                        For Each ua As Net.NetworkInformation.UnicastIPAddressInformation In ni.GetIPProperties().UnicastAddresses
                            If ua.Address.AddressFamily = Net.Sockets.AddressFamily.InterNetwork Then adressen.Add(ua.Address.ToString())
                        Next
                        If adressen.Count > 0 Then
                            liste.Add(New ManagementObject("Description", ni.Description, "IPEnabled", True, "IPAddress", adressen.ToArray()))
                        End If
                    Next
            End Select
            Return liste
        End Function

        ' ProcessorId wie unter Windows: EDX und EAX der CPUID-Funktion 1 als 16 Hex-Ziffern,
        ' hier aus Familie, Modell, Stepping und den Merkmalen in /proc/cpuinfo gebildet.
        Private Function ProzessorId() As String
            If Not IO.File.Exists("/proc/cpuinfo") Then Return Nothing
            Dim felder As New Dictionary(Of String, String)
            For Each zeile As String In IO.File.ReadAllLines("/proc/cpuinfo")
                If zeile.Trim() = "" Then Exit For
                Dim teile() As String = zeile.Split(New Char() {":"c}, 2)
                If teile.Length = 2 Then felder(teile(0).Trim()) = teile(1).Trim()
            Next
            If Not felder.ContainsKey("cpu family") OrElse Not felder.ContainsKey("model") OrElse Not felder.ContainsKey("stepping") Then Return Nothing
            Dim familie As Integer = CInt(felder("cpu family"))
            Dim modell As Integer = CInt(felder("model"))
            Dim basisFamilie As Integer = Math.Min(familie, 15)
            Dim eax As Integer = CInt(felder("stepping")) Or ((modell And &HF) << 4) Or (basisFamilie << 8) Or ((familie - basisFamilie) << 20)
            If basisFamilie = 6 OrElse basisFamilie = 15 Then eax = eax Or ((modell >> 4) << 16)
            Dim edx As UInteger = 0
            Dim flags As New List(Of String)(If(felder.ContainsKey("flags"), felder("flags"), "").Split(" "c))
            For bit As Integer = 0 To 31
                If edxMerkmale(bit) <> "" AndAlso flags.Contains(edxMerkmale(bit)) Then edx = edx Or (1UI << bit)
            Next
            Return edx.ToString("X8") & eax.ToString("X8")
        End Function

        ' Signature ist unter Windows eine 32-Bit-Zahl der Platte; hier die ersten 8 Hex-Ziffern
        ' der Machine-ID dieses Rechners.
        Private Function DatenträgerSignatur() As Object
            For Each datei As String In New String() {"/etc/machine-id", "/var/lib/dbus/machine-id"}
                If IO.File.Exists(datei) Then
                    Dim id As String = IO.File.ReadAllText(datei).Trim()
                    If id.Length >= 8 Then Return UInteger.Parse(id.Substring(0, 8), Globalization.NumberStyles.HexNumber)
                End If
            Next
            Return Nothing
        End Function

    End Module

End Namespace
