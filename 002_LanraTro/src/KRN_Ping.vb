' Checks whether a host answers a single ICMP echo request: True only when the reply status is
' Success, False for any other status, while exceptions from Send reach the caller.
Imports System.Net.NetworkInformation

Module KRN_Ping

    Public Class Ping
        Public Function RespuestaIP(Ip As String) As Boolean
            Using objPing As New System.Net.NetworkInformation.Ping
            Dim Intentos As Integer = 1
            Dim objResultadoPing As System.Net.NetworkInformation.PingReply
            objResultadoPing = objPing.Send(Ip)
            If objResultadoPing.Status = Net.NetworkInformation.IPStatus.Success Then
                Return True
            Else
                Return False
            End If
            End Using
        End Function
    End Class

End Module
