' Stand-in for the Windows Firewall COM type library (NetFwTypeLib): declarations only. The firewall
' manager itself is created through its ProgID, which finds nothing here.
Namespace NetFwTypeLib
    Public Enum NET_FW_IP_PROTOCOL_
        NET_FW_IP_PROTOCOL_TCP = 6
    End Enum

    Public Enum NET_FW_IP_VERSION_
        NET_FW_IP_VERSION_V4 = 0
    End Enum

    Public Interface INetFwMgr
        Sub IsPortAllowed(ByVal imageFileName As String, ByVal ipProtocol As NET_FW_IP_PROTOCOL_, ByVal portNumber As Integer, ByVal localAddress As String, ByVal ipVersion As NET_FW_IP_VERSION_, ByRef allowed As Object, ByRef restricted As Object)
    End Interface
End Namespace
