' Stand-in for WMI (System.Management), which Mono does not implement, with the members 002's
' Form_SI calls: a query "SELECT * FROM Win32_Processor" through ObjectQuery and
' ManagementObjectSearcher, and a Win32_LogicalDisk.DeviceID="…" object read with
' GetPropertyValue. It answers from this machine: the processors from /proc/cpuinfo, the
' drive from the file systems (DriveInfo), the drive being the mount point the DeviceID's
' path begins with. Compiled as source into the parts that use it, where the OS is not Windows.
Option Strict Off
Option Explicit On

Imports System.IO

Namespace Global.System.Management

    Public Class ObjectQuery
        Public Property QueryString As String

        Public Sub New(ByVal query As String)
            QueryString = query
        End Sub
    End Class

    Public Class ManagementObjectCollection
        Inherits System.Collections.ObjectModel.Collection(Of ManagementObject)
    End Class

    Public Class ManagementObjectSearcher
        Private Abfrage As ObjectQuery

        Public Sub New(ByVal query As ObjectQuery)
            Abfrage = query
        End Sub

        ''' <summary>Die Objekte der Klasse nach FROM; WMI kennt hier nur Win32_Processor.</summary>
        Public Function [Get]() As ManagementObjectCollection
            Dim Klasse As String = Abfrage.QueryString.Substring(Abfrage.QueryString.ToUpper.IndexOf(" FROM ") + 6).Trim
            If Not Klasse.Equals("Win32_Processor", StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Invalid class")
            Dim Liste As New ManagementObjectCollection
            Dim Prozessor As ManagementObject = Nothing
            Dim Sockel As New List(Of String)
            ' Ein Eintrag je Prozessor (physical id), wie WMI; die Kerne stehen einzeln in /proc/cpuinfo
            For Each Zeile As String In File.ReadAllLines("/proc/cpuinfo")
                If Zeile.Trim = "" Then
                    If Prozessor IsNot Nothing AndAlso Not Sockel.Contains(CStr(Prozessor.Wert("physical id"))) Then
                        Sockel.Add(CStr(Prozessor.Wert("physical id")))
                        Liste.Add(Prozessor)
                    End If
                    Prozessor = Nothing
                ElseIf Zeile.Contains(":") Then
                    If Prozessor Is Nothing Then Prozessor = New ManagementObject
                    Prozessor.Wert(Zeile.Substring(0, Zeile.IndexOf(":")).Trim) = Zeile.Substring(Zeile.IndexOf(":") + 1).Trim
                End If
            Next
            If Prozessor IsNot Nothing AndAlso Liste.Count = 0 Then Liste.Add(Prozessor)
            For Each Prozessor In Liste
                Dim MHz As UInteger = CUInt(Val(Prozessor.Wert("cpu MHz")))
                Dim MaxDatei As String = "/sys/devices/system/cpu/cpu0/cpufreq/cpuinfo_max_freq"
                Prozessor.Wert("Name") = Prozessor.Wert("model name")
                Prozessor.Wert("Manufacturer") = Prozessor.Wert("vendor_id")
                Prozessor.Wert("Description") = If(Environment.Is64BitOperatingSystem, If(CStr(Prozessor.Wert("vendor_id")) = "GenuineIntel", "Intel64", "AMD64"), "x86") &
                    " Family " & CStr(Prozessor.Wert("cpu family")) & " Model " & CStr(Prozessor.Wert("model")) & " Stepping " & CStr(Prozessor.Wert("stepping"))
                Prozessor.Wert("CurrentClockSpeed") = MHz
                Prozessor.Wert("MaxClockSpeed") = If(File.Exists(MaxDatei), CUInt(Val(File.ReadAllText(MaxDatei)) / 1000), MHz)
            Next
            Return Liste
        End Function
    End Class

    Public Class ManagementObject
        Friend Wert As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New()
        End Sub

        ''' <summary>A path such as Win32_LogicalDisk.DeviceID="C:".</summary>
        Public Sub New(ByVal path As String)
            Dim Klasse As String = path.Split("."c)(0)
            If Not Klasse.Equals("Win32_LogicalDisk", StringComparison.OrdinalIgnoreCase) Then Throw New InvalidOperationException("Invalid class")
            Dim DeviceID As String = path.Substring(path.IndexOf("=") + 1).Trim(Chr(34))
            ' Das Laufwerk ist der Einhängepunkt, mit dem der Pfad beginnt (der längste)
            Dim LW As DriveInfo = Nothing
            Dim Laenge As Integer = 0
            For Each d As DriveInfo In DriveInfo.GetDrives
                Dim Wurzel As String = d.Name.TrimEnd("/"c) & "/"
                If DeviceID <> "" AndAlso (DeviceID & "/").StartsWith(Wurzel) AndAlso Wurzel.Length > Laenge Then
                    LW = d
                    Laenge = Wurzel.Length
                End If
            Next
            If LW Is Nothing Then Throw New InvalidOperationException("Not found")
            Wert("DeviceID") = DeviceID
            Wert("Caption") = LW.Name
            Wert("VolumeSerialNumber") = Nothing
            Wert("SystemName") = Environment.MachineName
            Wert("DriveType") = CUInt(LW.DriveType)
            Wert("Description") = Choose(LW.DriveType + 1, "Unknown", "No Root Directory", "Removable Disk", "Local Fixed Disk", "Network Connection", "CD-ROM Disc", "RAM Disk")
            Wert("FreeSpace") = If(LW.IsReady, CObj(CULng(LW.AvailableFreeSpace)), Nothing)
            Wert("FileSystem") = If(LW.IsReady, LW.DriveFormat, Nothing)
        End Sub

        Public Function GetPropertyValue(ByVal propertyName As String) As Object
            If Not Wert.ContainsKey(propertyName) Then Throw New InvalidOperationException("Not found")
            Return Wert(propertyName)
        End Function

        Default Public ReadOnly Property Item(ByVal propertyName As String) As Object
            Get
                Return GetPropertyValue(propertyName)
            End Get
        End Property
    End Class

End Namespace
