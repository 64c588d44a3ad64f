' Stand-in for the SMS providers' back ends: the accounts, sent messages and inboxes behind every provider
' service of this site, kept in memory while the host runs. Each provider (a name such as "magfa") has its
' own accounts, message ids (from 1000001 up) and lines. Every provider starts with one default account:
' user SMSGW_USER (default "user"), password SMSGW_PASSWORD (default "pass"), credit SMSGW_CREDIT (default
' 100000), from the host's environment. Tests and runs reach the store through StoreHandler (/_store).

Public Enum DeliveryState
    Pending = 0
    Delivered = 1
    Failed = 2
End Enum

Public Class GatewayAccount
    Public User As String
    Public Password As String
    Public Credit As Long
End Class

' A sent message (Line = sender line, Number = recipient) or an inbound one (Line = our line, Number = sender).
Public Class GatewayMessage
    Public Id As Long
    Public User As String
    Public Line As String
    Public Number As String
    Public Text As String
    Public Time As DateTime
    Public State As DeliveryState
End Class

Public NotInheritable Class GatewayStore

    Private Class Provider
        Public Accounts As New Dictionary(Of String, GatewayAccount)(StringComparer.OrdinalIgnoreCase)
        Public Sent As New Dictionary(Of Long, GatewayMessage)
        Public Inbox As New List(Of GatewayMessage)
        Public LastId As Long = 1000000
    End Class

    Private Shared ReadOnly providers As New Dictionary(Of String, Provider)(StringComparer.OrdinalIgnoreCase)
    Private Shared ReadOnly lock As New Object()

    Private Sub New()
    End Sub

    Private Shared Function GetProvider(name As String) As Provider
        Dim p As Provider = Nothing
        If Not providers.TryGetValue(name, p) Then
            p = New Provider()
            Dim user = If(Environment.GetEnvironmentVariable("SMSGW_USER"), "user")
            Dim credit = Environment.GetEnvironmentVariable("SMSGW_CREDIT")
            p.Accounts.Add(user, New GatewayAccount With {.User = user, .Password = If(Environment.GetEnvironmentVariable("SMSGW_PASSWORD"), "pass"),
                                                           .Credit = If(String.IsNullOrEmpty(credit), 100000, CLng(credit))})
            providers.Add(name, p)
        End If
        Return p
    End Function

    ' The account, or Nothing for a wrong user or password. Password Nothing: the provider knows only a key (user).
    Public Shared Function Login(provider As String, user As String, password As String) As GatewayAccount
        SyncLock lock
            Dim a As GatewayAccount = Nothing
            If user Is Nothing OrElse Not GetProvider(provider).Accounts.TryGetValue(user.Trim(), a) Then Return Nothing
            If password IsNot Nothing AndAlso a.Password <> password.Trim() Then Return Nothing
            Return a
        End SyncLock
    End Function

    ' Accepts a message from a logged-in account: a new id, state Pending, one credit less. Nothing when no credit is left.
    Public Shared Function Send(provider As String, account As GatewayAccount, line As String, number As String, text As String) As GatewayMessage
        SyncLock lock
            If account.Credit < 1 Then Return Nothing
            Dim p = GetProvider(provider)
            account.Credit -= 1
            p.LastId += 1
            Dim m As New GatewayMessage With {.Id = p.LastId, .User = account.User, .Line = line, .Number = number, .Text = text, .Time = DateTime.Now}
            p.Sent.Add(m.Id, m)
            Return m
        End SyncLock
    End Function

    ' A sent message by id, or Nothing.
    Public Shared Function Find(provider As String, id As Long) As GatewayMessage
        SyncLock lock
            Dim m As GatewayMessage = Nothing
            GetProvider(provider).Sent.TryGetValue(id, m)
            Return m
        End SyncLock
    End Function

    ' Takes the inbound messages of a line (Nothing or "": of every line) out of the inbox, oldest first;
    ' at most max of them when max > 0.
    Public Shared Function Receive(provider As String, line As String, Optional max As Integer = 0) As List(Of GatewayMessage)
        SyncLock lock
            Dim p = GetProvider(provider)
            Dim taken = p.Inbox.Where(Function(m) String.IsNullOrEmpty(line) OrElse m.Line = line.Trim()).Take(If(max > 0, max, Integer.MaxValue)).ToList()
            p.Inbox.RemoveAll(Function(m) taken.Contains(m))
            Return taken
        End SyncLock
    End Function

    ' For tests and runs: an inbound message from number to line.
    Public Shared Function AddInbox(provider As String, line As String, number As String, text As String) As GatewayMessage
        SyncLock lock
            Dim p = GetProvider(provider)
            p.LastId += 1
            Dim m As New GatewayMessage With {.Id = p.LastId, .Line = line, .Number = number, .Text = text, .Time = DateTime.Now}
            p.Inbox.Add(m)
            Return m
        End SyncLock
    End Function

    ' For tests and runs: the delivery state of a sent message; False for an unknown id.
    Public Shared Function SetState(provider As String, id As Long, state As DeliveryState) As Boolean
        SyncLock lock
            Dim m = Find(provider, id)
            If m Is Nothing Then Return False
            m.State = state
            Return True
        End SyncLock
    End Function

    ' For tests and runs: adds an account or replaces the one of that user (the default one too).
    Public Shared Sub SetAccount(provider As String, user As String, password As String, credit As Long)
        SyncLock lock
            GetProvider(provider).Accounts(user) = New GatewayAccount With {.User = user, .Password = password, .Credit = credit}
        End SyncLock
    End Sub

    Public Shared Function Accounts(provider As String) As List(Of GatewayAccount)
        SyncLock lock
            Return GetProvider(provider).Accounts.Values.ToList()
        End SyncLock
    End Function

    Public Shared Function Sent(provider As String) As List(Of GatewayMessage)
        SyncLock lock
            Return GetProvider(provider).Sent.Values.OrderBy(Function(m) m.Id).ToList()
        End SyncLock
    End Function

    Public Shared Sub Reset()
        SyncLock lock
            providers.Clear()
        End SyncLock
    End Sub

End Class
