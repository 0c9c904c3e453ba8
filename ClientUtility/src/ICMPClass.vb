Imports System.Net.NetworkInformation

''' <summary>
''' ICMP echo for the gateway, internet and NMS checks. Ping sends one echo request and returns the
''' reply's status; a failed send throws, as a failed lookup does.
''' </summary>
Public Class ICMPClass

    Public Structure ICMPReplyStructure
        Public Status As IPStatus
    End Structure

    Public Function Ping(ByVal address As String, ByVal timeout As Integer, Optional ByVal ttl As Integer = 128, Optional ByVal datasize As Integer = 32) As ICMPReplyStructure
        Dim reply As ICMPReplyStructure
        Dim data(datasize - 1) As Byte

        reply.Status = New System.Net.NetworkInformation.Ping().Send(address, timeout, data, New PingOptions(ttl, True)).Status
        Return reply
    End Function

End Class
