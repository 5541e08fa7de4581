' Stores string values under keys in a Hashtable; lookups scan every entry and return the trimmed
' value, or "" when the key is absent, so a missing key reads the same as an empty value.
Option Explicit On

Namespace WeldaTra
Public Class DataBundle
    Dim KV As New Hashtable
    Public Sub AddItem(ByVal Key As String, ByVal KeyValue As String)
        KV.Add(Key, KeyValue)
    End Sub
    Public Sub RemoveItem(ByVal Key As String)
        KV.Remove(Key)
    End Sub
    Public Function Find(ByVal Key As String) As Boolean
        Dim D As IDictionaryEnumerator = KV.GetEnumerator
        While D.MoveNext = True
            If D.Key = Key Then
                Return True
            End If
        End While
        Return False
    End Function
    Public Function getValue(ByVal Key As String) As Object
        Dim D As IDictionaryEnumerator = KV.GetEnumerator
        While D.MoveNext = True
            If D.Key = Key Then
                Return Trim(D.Value)
            End If
        End While
        Return ""
    End Function
    ''' <summary>
    ''' Remove ignores a missing key, so this both inserts and overwrites, where AddItem would throw
    ''' on a duplicate key.
    ''' </summary>
    Public Sub setValue(ByVal Key As String, ByVal Value As String)
        KV.Remove(Key)
        KV.Add(Key, Value)
    End Sub

End Class
End Namespace
