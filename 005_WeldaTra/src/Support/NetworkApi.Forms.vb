' NetworkApi members that only frm_Clients and frm_Database_Setup call.
' Netapi32 (NetServerEnum) has no library here: the enumeration lists this machine only.
Namespace Support
Partial Module NetworkApi
    ''' <summary>Adds the computer names found on the network to the list (this machine only here).</summary>
    Public Sub AddNetworkComputers(ByVal lv As ListView)
        Dim name As String = Environment.MachineName.ToUpper()
        For Each item As ListViewItem In lv.Items
            If item.Text.ToUpper() = name Then Exit Sub
        Next
        lv.Items.Add(name)
    End Sub
    ''' <summary>Second pass of the capped fill; its job is not in the project (does nothing).</summary>
    Public Sub pgx(ByVal lv As ListView)
    End Sub
    ''' <summary>Server names for frm_Database_Setup's server box (same enumeration as AddNetworkComputers).</summary>
    Public Function GetServerNameList(ByVal box As ComboBox) As Object
        Dim name As String = Environment.MachineName.ToUpper()
        If Not box.Items.Contains(name) Then box.Items.Add(name)
        Return box.Items
    End Function
End Module
End Namespace
