Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Runtime.Serialization


Namespace Payamak_aria
    
    '''<remarks/>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MessagesBL", [Namespace]:="http://tempuri.org/")>  _
    Public Class MessagesBL
        Inherits SMS_SERVICE.Payamak_aria.BaseBL
        
        ''' <summary>
        ''' Backing store for MsgID. The class is marked both Serializable and DataContract. The
        ''' DataContractSerializer reads and writes through the MsgID property, while a
        ''' formatter-based serializer copies these private fields directly, so a member added or
        ''' renamed has to be kept in step on both paths.
        ''' </summary>
        Private MsgIDField As Long
        
        ''' <summary>
        ''' MsgID and UserID carry no Order, so they are written first and alphabetically, MsgID
        ''' then UserID, ahead of LinkID and the rest at Orders 2 through 26. Both are IsRequired,
        ''' so reading XML that lacks either element throws instead of leaving the field at zero.
        ''' </summary>
        Private UserIDField As Integer
        
        Private LinkIDField As Integer
        
        Private NumberIDField As Integer
        
        ''' <summary>
        ''' Tariff and Credit are Doubles whose setters compare with Equals. Unlike the = operator,
        ''' Double.Equals treats NaN as equal to NaN, so assigning NaN twice in a row raises
        ''' PropertyChanged only the first time.
        ''' </summary>
        Private TariffField As Double
        
        ''' <summary>
        ''' A Byte holds only 0 through 255. MsgType is required and is a value type, so an object
        ''' that never had it set still sends 0.
        ''' </summary>
        Private MsgTypeField As Byte
        
        ''' <summary>
        ''' Body, Udh, Sender and Receiver are the only fields marked OptionalField, so a formatter
        ''' reading a stream without them leaves them Nothing instead of failing. Their properties
        ''' also set EmitDefaultValue to false, so a Nothing value is left out of the XML
        ''' altogether.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UdhField As String
        
        ''' <summary>
        ''' A Date that was never set holds Date.MinValue, and that value is still written because
        ''' SendDate does not turn off EmitDefaultValue.
        ''' </summary>
        Private SendDateField As Date
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiverField As String
        
        ''' <summary>
        ''' Integer members such as FirstLocation start at 0 and are always present in the XML, so a
        ''' 0 on the wire cannot be told apart from a value that was never assigned.
        ''' </summary>
        Private FirstLocationField As Integer
        
        Private CurrentLocationField As Integer
        
        Private PartsField As Integer
        
        ''' <summary>
        ''' IsFlash and the other Boolean flags are written even when False, because only the four
        ''' string members suppress default values.
        ''' </summary>
        Private IsFlashField As Boolean
        
        Private IsReadField As Boolean
        
        Private IsUnicodeField As Boolean
        
        Private CreditField As Double
        
        ''' <summary>
        ''' Backing field for the bracketed Module property. Module is a VB keyword, so the property
        ''' needs brackets, but the data member name and the event name stay plain Module.
        ''' </summary>
        Private ModuleField As Integer
        
        Private RecCountField As Integer
        
        ''' <summary>
        ''' RecCount, RecFailed and RecSuccess are set independently, one event per changed
        ''' property, and nothing in this class keeps the three consistent with each other.
        ''' </summary>
        Private RecFailedField As Integer
        
        Private RecSuccessField As Integer
        
        Private IsMoneyBackField As Boolean
        
        Private UserStepedMasterField As Integer
        
        Private UserMasterField As Integer
        
        Private MoneyBackCountField As Integer
        
        ''' <summary>
        ''' MoneyBackLevel is the last member, at Order 26. A new member given a lower Order would
        ''' be written earlier and shift the element order that the other side reads.
        ''' </summary>
        Private MoneyBackLevelField As Integer
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MsgID() As Long
            Get
                ' Getters return the stored field with no conversion, so reading any property
                ' never raises PropertyChanged.
                Return Me.MsgIDField
            End Get
            Set
                ' The field is written, and the event raised, only when the value differs. Setting
                ' MsgID to 5 while it holds 5 does nothing; setting it to 6 stores 6 and then
                ' raises PropertyChanged with the name MsgID.
                If (Me.MsgIDField.Equals(value) <> true) Then
                    Me.MsgIDField = value
                    ' The event is raised after the field is stored, so a handler that reads MsgID
                    ' sees the new value. The setter also runs when the DataContractSerializer
                    ' fills a new object, raising the event for each member whose incoming value
                    ' differs from the default.
                    Me.RaisePropertyChanged("MsgID")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property UserID() As Integer
            Get
                Return Me.UserIDField
            End Get
            Set
                If (Me.UserIDField.Equals(value) <> true) Then
                    Me.UserIDField = value
                    Me.RaisePropertyChanged("UserID")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=2)>  _
        Public Property LinkID() As Integer
            Get
                Return Me.LinkIDField
            End Get
            Set
                If (Me.LinkIDField.Equals(value) <> true) Then
                    Me.LinkIDField = value
                    Me.RaisePropertyChanged("LinkID")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=3)>  _
        Public Property NumberID() As Integer
            Get
                Return Me.NumberIDField
            End Get
            Set
                If (Me.NumberIDField.Equals(value) <> true) Then
                    Me.NumberIDField = value
                    Me.RaisePropertyChanged("NumberID")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Tariff() As Double
            Get
                Return Me.TariffField
            End Get
            Set
                ' This uses the Double.Equals rule described at TariffField, so Tariff set to NaN
                ' and then to NaN again changes once and notifies once.
                If (Me.TariffField.Equals(value) <> true) Then
                    Me.TariffField = value
                    Me.RaisePropertyChanged("Tariff")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=5)>  _
        Public Property MsgType() As Byte
            Get
                Return Me.MsgTypeField
            End Get
            Set
                If (Me.MsgTypeField.Equals(value) <> true) Then
                    Me.MsgTypeField = value
                    Me.RaisePropertyChanged("MsgType")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                ' Strings are compared with ReferenceEquals, not by content. Assigning a different
                ' String instance holding the same text counts as a change and raises
                ' PropertyChanged, while assigning Nothing over Nothing does not.
                If (Object.ReferenceEquals(Me.BodyField, value) <> true) Then
                    Me.BodyField = value
                    Me.RaisePropertyChanged("Body")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=7)>  _
        Public Property Udh() As String
            Get
                Return Me.UdhField
            End Get
            Set
                If (Object.ReferenceEquals(Me.UdhField, value) <> true) Then
                    Me.UdhField = value
                    Me.RaisePropertyChanged("Udh")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property SendDate() As Date
            Get
                Return Me.SendDateField
            End Get
            Set
                ' Date.Equals compares ticks only. Two Dates with equal ticks but a different Kind
                ' count as equal, so the second assignment neither stores the new Kind nor raises
                ' an event.
                If (Me.SendDateField.Equals(value) <> true) Then
                    Me.SendDateField = value
                    Me.RaisePropertyChanged("SendDate")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=9)>  _
        Public Property Sender() As String
            Get
                Return Me.SenderField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SenderField, value) <> true) Then
                    Me.SenderField = value
                    Me.RaisePropertyChanged("Sender")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=10)>  _
        Public Property Receiver() As String
            Get
                Return Me.ReceiverField
            End Get
            Set
                If (Object.ReferenceEquals(Me.ReceiverField, value) <> true) Then
                    Me.ReceiverField = value
                    Me.RaisePropertyChanged("Receiver")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=11)>  _
        Public Property FirstLocation() As Integer
            Get
                Return Me.FirstLocationField
            End Get
            Set
                If (Me.FirstLocationField.Equals(value) <> true) Then
                    Me.FirstLocationField = value
                    Me.RaisePropertyChanged("FirstLocation")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=12)>  _
        Public Property CurrentLocation() As Integer
            Get
                Return Me.CurrentLocationField
            End Get
            Set
                If (Me.CurrentLocationField.Equals(value) <> true) Then
                    Me.CurrentLocationField = value
                    Me.RaisePropertyChanged("CurrentLocation")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property Parts() As Integer
            Get
                Return Me.PartsField
            End Get
            Set
                ' Parts uses the same guard, so code can reassign the value it already holds
                ' without flooding listeners with events.
                If (Me.PartsField.Equals(value) <> true) Then
                    Me.PartsField = value
                    Me.RaisePropertyChanged("Parts")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=14)>  _
        Public Property IsFlash() As Boolean
            Get
                Return Me.IsFlashField
            End Get
            Set
                If (Me.IsFlashField.Equals(value) <> true) Then
                    Me.IsFlashField = value
                    Me.RaisePropertyChanged("IsFlash")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=15)>  _
        Public Property IsRead() As Boolean
            Get
                Return Me.IsReadField
            End Get
            Set
                If (Me.IsReadField.Equals(value) <> true) Then
                    Me.IsReadField = value
                    Me.RaisePropertyChanged("IsRead")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=16)>  _
        Public Property IsUnicode() As Boolean
            Get
                Return Me.IsUnicodeField
            End Get
            Set
                If (Me.IsUnicodeField.Equals(value) <> true) Then
                    Me.IsUnicodeField = value
                    Me.RaisePropertyChanged("IsUnicode")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=17)>  _
        Public Property Credit() As Double
            Get
                Return Me.CreditField
            End Get
            Set
                If (Me.CreditField.Equals(value) <> true) Then
                    Me.CreditField = value
                    Me.RaisePropertyChanged("Credit")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property [Module]() As Integer
            Get
                Return Me.ModuleField
            End Get
            Set
                ' The event name is the plain text Module, without brackets, so a listener that
                ' filters on the bracketed form never matches.
                If (Me.ModuleField.Equals(value) <> true) Then
                    Me.ModuleField = value
                    Me.RaisePropertyChanged("Module")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=19)>  _
        Public Property RecCount() As Integer
            Get
                Return Me.RecCountField
            End Get
            Set
                If (Me.RecCountField.Equals(value) <> true) Then
                    Me.RecCountField = value
                    Me.RaisePropertyChanged("RecCount")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=20)>  _
        Public Property RecFailed() As Integer
            Get
                Return Me.RecFailedField
            End Get
            Set
                If (Me.RecFailedField.Equals(value) <> true) Then
                    Me.RecFailedField = value
                    Me.RaisePropertyChanged("RecFailed")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=21)>  _
        Public Property RecSuccess() As Integer
            Get
                Return Me.RecSuccessField
            End Get
            Set
                If (Me.RecSuccessField.Equals(value) <> true) Then
                    Me.RecSuccessField = value
                    Me.RaisePropertyChanged("RecSuccess")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=22)>  _
        Public Property IsMoneyBack() As Boolean
            Get
                Return Me.IsMoneyBackField
            End Get
            Set
                If (Me.IsMoneyBackField.Equals(value) <> true) Then
                    Me.IsMoneyBackField = value
                    Me.RaisePropertyChanged("IsMoneyBack")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=23)>  _
        Public Property UserStepedMaster() As Integer
            Get
                Return Me.UserStepedMasterField
            End Get
            Set
                If (Me.UserStepedMasterField.Equals(value) <> true) Then
                    Me.UserStepedMasterField = value
                    Me.RaisePropertyChanged("UserStepedMaster")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=24)>  _
        Public Property UserMaster() As Integer
            Get
                Return Me.UserMasterField
            End Get
            Set
                If (Me.UserMasterField.Equals(value) <> true) Then
                    Me.UserMasterField = value
                    Me.RaisePropertyChanged("UserMaster")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=25)>  _
        Public Property MoneyBackCount() As Integer
            Get
                Return Me.MoneyBackCountField
            End Get
            Set
                If (Me.MoneyBackCountField.Equals(value) <> true) Then
                    Me.MoneyBackCountField = value
                    Me.RaisePropertyChanged("MoneyBackCount")
                End If
            End Set
        End Property
        
        '''<remarks/>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property MoneyBackLevel() As Integer
            Get
                Return Me.MoneyBackLevelField
            End Get
            Set
                If (Me.MoneyBackLevelField.Equals(value) <> true) Then
                    Me.MoneyBackLevelField = value
                    ' MoneyBackLevel is the last guarded setter in the class. Every setter above
                    ' it follows the same compare, store, then notify order.
                    Me.RaisePropertyChanged("MoneyBackLevel")
                End If
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.Serializable(),  _
     System.Diagnostics.DebuggerStepThrough(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BaseBL", [Namespace]:="http://tempuri.org/"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(SMS_SERVICE.Payamak_aria.MessagesBL))>  _
    Public Class BaseBL
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' Marked NonSerialized, so formatter-based serialization skips it and unknown elements
        ''' survive only DataContractSerializer round trips.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        '''<remarks/>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                ' While reading, the serializer stores elements it does not recognise here, and
                ' while writing it puts them back. A MessagesBL that is received and sent again
                ' therefore keeps data this class does not model. Unlike the other setters, this
                ' one has no change check and raises no event.
                Me.extensionDataField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Protected, so only BaseBL and its subclass MessagesBL raise the event. Every property
        ''' setter funnels through here, passing its own name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' A new PropertyChangedEventArgs is built on each call. RaiseEvent does nothing when
            ' no handler is attached, so setters on objects that nobody observes only pay for the
            ' comparison and the store.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfString", [Namespace]:="http://tempuri.org/", ItemName:="string")>  _
    Public Class ArrayOfString
        Inherits System.Collections.Generic.List(Of String)
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfLong", [Namespace]:="http://tempuri.org/", ItemName:="long")>  _
    Public Class ArrayOfLong
        Inherits System.Collections.Generic.List(Of Long)
    End Class
    
    '''<remarks/>
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfInt", [Namespace]:="http://tempuri.org/", ItemName:="int")>  _
    Public Class ArrayOfInt
        Inherits System.Collections.Generic.List(Of Integer)
    End Class
    
End Namespace
