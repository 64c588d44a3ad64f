' Stand-in for the inbox of the providers whose received messages stay listed after they are read (Iran Payamak,
' Melli Payamak): every message the store's inbox held for the provider, newest first, kept while the host runs.
Public NotInheritable Class KeptInbox

    Private Shared ReadOnly kept As New Dictionary(Of String, List(Of GatewayMessage))(StringComparer.OrdinalIgnoreCase)

    Private Sub New()
    End Sub

    ' The provider's received messages, newest first; those new in the store are moved here first.
    Public Shared Function Messages(provider As String) As List(Of GatewayMessage)
        SyncLock kept
            Dim list As List(Of GatewayMessage) = Nothing
            If Not kept.TryGetValue(provider, list) Then
                list = New List(Of GatewayMessage)
                kept.Add(provider, list)
            End If
            Dim arrived = GatewayStore.Receive(provider, Nothing)
            arrived.Reverse()
            list.InsertRange(0, arrived)
            Return list.ToList()
        End SyncLock
    End Function

End Class
