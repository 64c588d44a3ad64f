' Opens a GSM modem connection when the class is constructed and subscribes to new-message
' notifications. On each notification it reads the unread messages from the storage named in the
' notification and keeps the text of each deliver PDU in actualtext. The constructor attaches the
' handler before calling Open, and enables notifications only after the connection is open.
Imports System.Globalization.NumberStyles
Imports GsmComm.GsmCommunication
Public Class clsGsmSMS
    Private comm As GsmCommMain
    ''' <summary>
    ''' Holds only the text of the last deliver PDU handled; each new one overwrites the previous
    ''' text.
    ''' </summary>
    Dim actualtext As String
    Private Event MessageReceived(sender As Object, e As MessageReceivedEventArgs)
    Private Delegate Sub SetTextCallback(ByVal text As String)
    Public Sub New()
        Me.comm = New GsmCommMain(9, 115200)
        AddHandler Me.comm.MessageReceived, AddressOf comm_MessageReceived
        Me.comm.Open()
        Me.comm.EnableMessageNotifications()
    End Sub
    Private Sub comm_MessageReceived(ByVal sender As Object, ByVal e As MessageReceivedEventArgs)
        Dim loc As MemoryLocation = CType(e.IndicationObject, MemoryLocation)
        Dim msgs() As DecodedShortMessage
        msgs = comm.ReadMessages(PhoneMessageStatus.ReceivedUnread, loc.Storage)
        Dim da As GsmComm.PduConverter.SmsPdu
        Dim msg As DecodedShortMessage
        For Each msg In msgs
            da = New GsmComm.PduConverter.SmsDeliverPdu()
            da = msg.Data
            ShowMessage(da)
        Next
    End Sub
    Private Function ShowMessage(ByVal pdu As GsmComm.PduConverter.SmsPdu) As Boolean
        ' PDUs that are not deliver PDUs are skipped.
        Dim deliverPdu As GsmComm.PduConverter.SmsDeliverPdu = TryCast(pdu, GsmComm.PduConverter.SmsDeliverPdu)
        If deliverPdu Is Nothing Then Return False
        actualtext = (deliverPdu.UserDataText)
        Return True
    End Function
End Class
