' Stands in for the PDU classes of the GsmComm library (namespace GsmComm.PduConverter), with only the
' members the program calls. The modem stand-in (GsmCommMain.vb) fills them from and writes them to
' plain text files instead of encoding real PDUs.

Namespace PduConverter

    ''' <summary>
    ''' The service centre time stamp of a received message.
    ''' </summary>
    Public Class SmsTimestamp
        Private ReadOnly value As Date

        Public Sub New(ByVal value As Date)
            Me.value = value
        End Sub

        Public Function ToDateTime() As Date
            Return value
        End Function
    End Class

    ''' <summary>
    ''' Base of the deliver and submit PDUs.
    ''' </summary>
    Public MustInherit Class SmsPdu
        Public Property SmscAddress As String = ""
        Public Property UserDataText As String = ""

        Public MustOverride Function GetTimestamp() As SmsTimestamp
    End Class

    ''' <summary>
    ''' A received message (SMS-DELIVER).
    ''' </summary>
    Public Class SmsDeliverPdu
        Inherits SmsPdu
        Friend Timestamp As SmsTimestamp

        Public Property OriginatingAddress As String = ""
        Public Property MoreMessages As Boolean

        Public Overrides Function GetTimestamp() As SmsTimestamp
            Return Timestamp
        End Function
    End Class

    ''' <summary>
    ''' A message to send (SMS-SUBMIT). A submit PDU carries no time stamp. The data coding scheme
    ''' (0, 8, 16 or 24 from the callers) is not needed: the stand-in modem stores the text as it is.
    ''' </summary>
    Public Class SmsSubmitPdu
        Inherits SmsPdu
        Friend DestinationAddress As String = ""

        Public Sub New()
        End Sub

        Public Sub New(ByVal userDataText As String, ByVal destinationAddress As String, ByVal smscAddress As String, ByVal dataCodingScheme As Byte)
            Me.UserDataText = userDataText
            Me.DestinationAddress = destinationAddress
            Me.SmscAddress = smscAddress
        End Sub

        Public Overrides Function GetTimestamp() As SmsTimestamp
            Return Nothing
        End Function
    End Class

End Namespace
