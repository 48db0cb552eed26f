' Stand-in for the WMI query of System.Management (Mono throws NotImplementedException for it).
' It answers "Win32_baseboard" alone, with this machine's board serial.

Namespace System.Management

    Public Class SelectQuery
        Friend ReadOnly Classe As String

        Public Sub New(ByVal ClassName As String)
            Classe = ClassName
        End Sub
    End Class

    Public Class ManagementObject
        Private ReadOnly Propriedades As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)

        Friend Sub New(ByVal Nome As String, ByVal Valor As Object)
            Propriedades(Nome) = Valor
        End Sub

        Default Public ReadOnly Property Item(ByVal PropertyName As String) As Object
            Get
                Return Propriedades(PropertyName)
            End Get
        End Property
    End Class

    Public Class ManagementObjectSearcher
        Private ReadOnly Consulta As SelectQuery

        Public Sub New(ByVal Query As SelectQuery)
            Consulta = Query
        End Sub

        ''' <summary>The board: its serial from the firmware tables, else the machine id.</summary>
        Public Function [Get]() As List(Of ManagementObject)
            Dim objetos As New List(Of ManagementObject)
            ' Any class but Win32_baseboard gives an empty list here, where WMI would answer for
            ' that class; the serial comes from Linux files instead.
            If Not String.Equals(Consulta.Classe, "Win32_baseboard", StringComparison.OrdinalIgnoreCase) Then Return objetos
            For Each arquivo In {"/sys/class/dmi/id/board_serial", "/etc/machine-id"}
                Try
                    Dim serial As String = File.ReadAllText(arquivo).Trim()
                    If serial <> "" Then
                        objetos.Add(New ManagementObject("SerialNumber", serial))
                        Exit For
                    End If
                Catch ex As Exception When TypeOf ex Is IOException OrElse TypeOf ex Is UnauthorizedAccessException
                End Try
            Next
            Return objetos
        End Function
    End Class

End Namespace
