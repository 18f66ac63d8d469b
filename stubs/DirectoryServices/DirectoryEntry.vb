' Stand-in for the Windows "WinNT:" directory provider of System.DirectoryServices, which Mono
' lacks. It answers only what LocalMachine and NetDiscovery ask:
'   WinNT:                 one child, the workgroup (SchemaClassName "Domain")
'   WinNT://<workgroup>    the computers named in /etc/hosts (SchemaClassName "Computer")
'   WinNT://<machine>/<user>  Properties("FullName") from that user's entry in /etc/passwd
Imports System.IO

Namespace System.DirectoryServices
Public Class DirectoryEntry
    Private Const Workgroup As String = "WORKGROUP"
    Public Property Path As String = ""

    Public Sub New()
    End Sub

    Public Sub New(ByVal entryPath As String)
        Path = entryPath
    End Sub

    Public ReadOnly Property Name As String
        Get
            Return Path.Substring(Path.LastIndexOf("/"c) + 1)
        End Get
    End Property

    Public ReadOnly Property SchemaClassName As String
        Get
            If Path = "WinNT://" & Workgroup Then Return "Domain"
            If Path.StartsWith("WinNT://" & Workgroup & "/") Then Return "Computer"
            Return "User"
        End Get
    End Property

    Public ReadOnly Property Children As IEnumerable(Of DirectoryEntry)
        Get
            Dim entries As New List(Of DirectoryEntry)
            If Path = "WinNT:" Then
                entries.Add(New DirectoryEntry("WinNT://" & Workgroup))
            ElseIf Path = "WinNT://" & Workgroup Then
                For Each hostName In HostNames()
                    entries.Add(New DirectoryEntry("WinNT://" & Workgroup & "/" & hostName))
                Next
            End If
            Return entries
        End Get
    End Property

    ''' <summary>
    ''' The first name of every IPv4 line in /etc/hosts, each once.
    ''' </summary>
    Private Shared Function HostNames() As List(Of String)
        Dim names As New List(Of String)
        For Each line In File.ReadAllLines("/etc/hosts")
            Dim fields = line.Split("#"c)(0).Split(New Char() {" "c, ControlChars.Tab}, StringSplitOptions.RemoveEmptyEntries)
            If fields.Length > 1 AndAlso Net.IPAddress.TryParse(fields(0), Nothing) AndAlso fields(0).Contains(".") AndAlso Not names.Contains(fields(1)) Then
                names.Add(fields(1))
            End If
        Next
        Return names
    End Function

    Public ReadOnly Property Properties As Dictionary(Of String, PropertyValue)
        Get
            Dim values As New Dictionary(Of String, PropertyValue)
            values("FullName") = New PropertyValue(FullName(Name))
            Return values
        End Get
    End Property

    ''' <summary>
    ''' The first comma-separated part of the user's comment field in /etc/passwd, or "".
    ''' </summary>
    Private Shared Function FullName(ByVal userName As String) As String
        For Each line In File.ReadAllLines("/etc/passwd")
            Dim fields = line.Split(":"c)
            If fields.Length > 4 AndAlso fields(0) = userName Then Return fields(4).Split(","c)(0)
        Next
        Return ""
    End Function
End Class

Public Class PropertyValue
    Public ReadOnly Property Value As Object

    Public Sub New(ByVal propertyValue As Object)
        Value = propertyValue
    End Sub
End Class
End Namespace
