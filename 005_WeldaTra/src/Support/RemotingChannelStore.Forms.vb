' RemotingChannelStore members that only frm_OrgListServiceTax calls:
' while the list reads from the server, the client TCP channel is kept in serverChannel.
Imports System.Runtime.Remoting.Channels

Namespace Support
Partial Module RemotingChannelStore
    ''' <summary>Unregisters the channel registered for local use, if any.</summary>
    Public Sub CloseLocalConnectionOLD()
        If serverChannel IsNot Nothing Then
            ChannelServices.UnregisterChannel(serverChannel)
            serverChannel = Nothing
        End If
    End Sub
    ''' <summary>Registers a client TCP channel for the calls to the server.</summary>
    Public Sub RegisterServerChannel()
        If serverChannel Is Nothing Then
            serverChannel = New Tcp.TcpClientChannel()
            ChannelServices.RegisterChannel(serverChannel, False)
        End If
    End Sub
    ''' <summary>Back to local use: the server channel is released.</summary>
    Public Sub GetLoacalConnection()
        CloseLocalConnectionOLD()
    End Sub
End Module
End Namespace
