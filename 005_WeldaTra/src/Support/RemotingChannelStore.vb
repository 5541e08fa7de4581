' Keeps one .NET Remoting channel reference, private to this module.
Namespace Support
Partial Module RemotingChannelStore
    Private serverChannel As System.Runtime.Remoting.Channels.IChannel

End Module
End Namespace
