' Stands in for the GsmComm library (namespace GsmComm.GsmCommunication) and for the GSM modem behind a
' serial port, with only the members the program calls. The modem on port n is the folder COM<n> under
' the root named by the environment variable GSMCOMM_ROOT (default: "modems" in the system temp folder);
' no such folder means no modem on that port. Sent messages are written to COM<n>/sent/<k>.txt (first
' line the destination number, the rest the text). Received messages are the files in COM<n>/inbox/:
' first line the originating address, second line the time stamp yyyy-MM-dd HH:mm:ss, the rest the
' text; the number in the file name is the message index. As on a modem, listing an unread message
' marks it read (the file gets the suffix ".read"); deleting it removes the file.
Imports System.Globalization
Imports System.IO
Imports System.Text.RegularExpressions
Imports GsmComm.PduConverter

Namespace GsmCommunication

    ''' <summary>
    ''' Message status as the modem reports it (the numbers of AT+CMGL).
    ''' </summary>
    Public Enum PhoneMessageStatus
        ReceivedUnread = 0
        ReceivedRead = 1
        StoredUnsent = 2
        StoredSent = 3
        All = 4
    End Enum

    ''' <summary>
    ''' Where a new message was stored, as a new-message notification names it.
    ''' </summary>
    Public Class MemoryLocation
        Public Sub New(ByVal storage As String, ByVal index As Integer)
            Me.Storage = storage
            Me.Index = index
        End Sub

        Public ReadOnly Property Storage As String
        Public ReadOnly Property Index As Integer
    End Class

    Public Class MessageReceivedEventArgs
        Inherits EventArgs

        Public Sub New(ByVal indicationObject As Object)
            Me.IndicationObject = indicationObject
        End Sub

        Public ReadOnly Property IndicationObject As Object
    End Class

    ''' <summary>
    ''' A message read from the modem's storage.
    ''' </summary>
    Public Class DecodedShortMessage
        Public Sub New(ByVal storage As String, ByVal index As Integer, ByVal status As PhoneMessageStatus, ByVal data As SmsPdu)
            Me.Storage = storage
            Me.Index = index
            Me.Status = status
            Me.Data = data
        End Sub

        Public ReadOnly Property Storage As String
        Public ReadOnly Property Index As Integer
        Public ReadOnly Property Status As PhoneMessageStatus
        Public ReadOnly Property Data As SmsPdu
    End Class

    ''' <summary>
    ''' A connection to the modem on one port. The constructor only stores the settings; Open
    ''' connects. Baud rate and timeout mean nothing to the stand-in modem.
    ''' </summary>
    Public Class GsmCommMain
        Private ReadOnly portNumber As Integer
        Private ReadOnly baudRate As Integer
        Private ReadOnly timeout As Integer
        Private opened As Boolean
        Private WithEvents watcher As FileSystemWatcher

        Public Event MessageReceived(ByVal sender As Object, ByVal e As MessageReceivedEventArgs)

        Public Sub New()
            Me.New(1, 19200, 300)
        End Sub

        Public Sub New(ByVal portNumber As Integer, ByVal baudRate As Integer)
            Me.New(portNumber, baudRate, 300)
        End Sub

        Public Sub New(ByVal portNumber As Integer, ByVal baudRate As Integer, ByVal timeout As Integer)
            Me.portNumber = portNumber
            Me.baudRate = baudRate
            Me.timeout = timeout
        End Sub

        Private ReadOnly Property PortFolder As String
            Get
                Dim root As String = Environment.GetEnvironmentVariable("GSMCOMM_ROOT")
                If String.IsNullOrEmpty(root) Then root = Path.Combine(Path.GetTempPath(), "modems")
                Return Path.Combine(root, "COM" & portNumber)
            End Get
        End Property

        Private ReadOnly Property Inbox As String
            Get
                Return Path.Combine(PortFolder, "inbox")
            End Get
        End Property

        Public Sub Open()
            If Not Directory.Exists(PortFolder) Then
                Throw New IOException("No phone connected to COM" & portNumber & " (" & PortFolder & " does not exist).")
            End If
            Directory.CreateDirectory(Inbox)
            Directory.CreateDirectory(Path.Combine(PortFolder, "sent"))
            opened = True
        End Sub

        Public Sub Close()
            opened = False
            If watcher IsNot Nothing Then watcher.Dispose() : watcher = Nothing
        End Sub

        Public Function IsOpen() As Boolean
            Return opened
        End Function

        ''' <summary>
        ''' True while the port is open and the modem (its folder) is still there.
        ''' </summary>
        Public Function IsConnected() As Boolean
            Return opened AndAlso Directory.Exists(PortFolder)
        End Function

        Private Sub CheckConnected()
            If Not opened Then Throw New InvalidOperationException("Port COM" & portNumber & " is not open.")
            If Not Directory.Exists(PortFolder) Then Throw New IOException("No phone connected to COM" & portNumber & ".")
        End Sub

        ''' <summary>
        ''' The number in a message file's name, or -1 when it has none.
        ''' </summary>
        Private Shared Function IndexOf(ByVal file As String) As Integer
            Dim m As Match = Regex.Match(Path.GetFileName(file), "\d+")
            If m.Success Then Return CInt(m.Value) Else Return -1
        End Function

        Public Sub SendMessage(ByVal pdu As SmsSubmitPdu)
            CheckConnected()
            Dim folder As String = Path.Combine(PortFolder, "sent")
            Directory.CreateDirectory(folder)
            Dim k As Integer = Directory.GetFiles(folder).Select(Function(f) IndexOf(f)).DefaultIfEmpty(0).Max() + 1
            File.WriteAllText(Path.Combine(folder, k & ".txt"), pdu.DestinationAddress & vbCrLf & pdu.UserDataText)
        End Sub

        ''' <summary>
        ''' Lists the messages with the given status (All lists every one) in index order. The storage
        ''' name is only reported back: the stand-in modem has one inbox.
        ''' </summary>
        Public Function ReadMessages(ByVal status As PhoneMessageStatus, ByVal storage As String) As DecodedShortMessage()
            CheckConnected()
            Dim result As New List(Of DecodedShortMessage)
            For Each file As String In Directory.GetFiles(Inbox).Where(Function(f) IndexOf(f) >= 0).OrderBy(Function(f) IndexOf(f))
                Dim state As PhoneMessageStatus = If(file.EndsWith(".read"), PhoneMessageStatus.ReceivedRead, PhoneMessageStatus.ReceivedUnread)
                If status <> PhoneMessageStatus.All AndAlso status <> state Then Continue For
                Dim lines() As String = IO.File.ReadAllLines(file)
                Dim pdu As New SmsDeliverPdu()
                pdu.OriginatingAddress = If(lines.Length > 0, lines(0).Trim, "")
                pdu.Timestamp = New SmsTimestamp(Date.ParseExact(If(lines.Length > 1, lines(1).Trim, ""), "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture))
                pdu.UserDataText = String.Join(vbCrLf, lines.Skip(2))
                ' The TP-MMS bit as a network sets it on a message that stands alone.
                pdu.MoreMessages = True
                result.Add(New DecodedShortMessage(storage, IndexOf(file), state, pdu))
                If state = PhoneMessageStatus.ReceivedUnread Then IO.File.Move(file, file & ".read")
            Next
            Return result.ToArray()
        End Function

        Public Sub DeleteMessage(ByVal index As Integer, ByVal storage As String)
            CheckConnected()
            For Each file As String In Directory.GetFiles(Inbox).Where(Function(f) IndexOf(f) = index)
                IO.File.Delete(file)
            Next
        End Sub

        ''' <summary>
        ''' From now on a file put into the inbox raises MessageReceived with its MemoryLocation.
        ''' </summary>
        Public Sub EnableMessageNotifications()
            CheckConnected()
            watcher = New FileSystemWatcher(Inbox)
            watcher.EnableRaisingEvents = True
        End Sub

        Private Sub watcher_Created(ByVal sender As Object, ByVal e As FileSystemEventArgs) Handles watcher.Created
            If IndexOf(e.FullPath) >= 0 Then RaiseEvent MessageReceived(Me, New MessageReceivedEventArgs(New MemoryLocation("SM", IndexOf(e.FullPath))))
        End Sub
    End Class

End Namespace
