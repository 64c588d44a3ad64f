Option Strict On
Option Explicit On

Imports System.Runtime.Serialization

Namespace Melli_Payamak
    
    ''' <summary>
    ''' Wire contract for a stored message. ExtensionData and change notification come from BaseBL.
    ''' Every member marked IsRequired must be present when read, or DataContractSerializer throws a
    ''' SerializationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MessagesBL", [Namespace]:="http://tempuri.org/")>  _
    Public Class MessagesBL
        Inherits BaseBL
        
        ''' <summary>
        ''' Each private field below backs the property of the same name without the Field suffix.
        ''' DataContractSerializer reads and writes the properties, which carry DataMember. The
        ''' [Serializable] formatters work on these fields by name, so renaming a field changes that
        ''' format even when the data contract stays the same.
        ''' </summary>
        Private MsgIDField As Long
        
        ''' <summary>
        ''' UserIDField is plain Integer storage with no validation, so zero, negative or duplicate
        ''' IDs are stored as given.
        ''' </summary>
        Private UserIDField As Integer
        
        ''' <summary>
        ''' LinkIDField, NumberIDField and the other Integer fields start at zero on a new instance.
        ''' Because IsRequired members are always emitted, a value that was never set is still
        ''' written as zero.
        ''' </summary>
        Private LinkIDField As Integer
        
        Private NumberIDField As Integer
        
        ''' <summary>
        ''' TariffField is a binary Double, so a value such as 0.1 is stored as the nearest Double
        ''' rather than an exact decimal. It is written with enough digits to read back the same
        ''' Double.
        ''' </summary>
        Private TariffField As Double
        
        ''' <summary>
        ''' MsgTypeField is a Byte, so only 0 to 255 fit. An incoming element outside that range
        ''' cannot be read into this field, and the read fails.
        ''' </summary>
        Private MsgTypeField As Byte
        
        ''' <summary>
        ''' OptionalField affects only the [Serializable] formatters, which tolerate a missing
        ''' field. Value-type fields lack it and must be present in that path.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private BodyField As String
        
        ''' <summary>
        ''' UdhField carries OptionalField for the same reason as BodyField, so a missing value
        ''' leaves Nothing.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private UdhField As String
        
        ''' <summary>
        ''' SendDateField holds Date.MinValue on a new instance. SendDate is required and a value
        ''' type, so that default is still written when the caller never sets it.
        ''' </summary>
        Private SendDateField As Date
        
        ''' <summary>
        ''' SenderField and ReceiverField are each a single String, and nothing here splits, trims
        ''' or checks them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SenderField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private ReceiverField As String
        
        ''' <summary>
        ''' FirstLocationField and CurrentLocationField are Integers, so their setters accept any
        ''' value with no range check.
        ''' </summary>
        Private FirstLocationField As Integer
        
        Private CurrentLocationField As Integer
        
        ''' <summary>
        ''' PartsField is stored exactly as given. The class neither derives it from Body nor checks
        ''' it against Udh.
        ''' </summary>
        Private PartsField As Integer
        
        ''' <summary>
        ''' The three Boolean flags default to False and, being required, are always written. A
        ''' reader therefore cannot tell an unset flag from one set to False.
        ''' </summary>
        Private IsFlashField As Boolean
        
        Private IsReadField As Boolean
        
        Private IsUnicodeField As Boolean
        
        Private CreditField As Double
        
        ''' <summary>
        ''' ModuleField backs the bracketed [Module] property.
        ''' </summary>
        Private ModuleField As Integer
        
        ''' <summary>
        ''' RecCountField, RecFailedField and RecSuccessField are independent. No code here keeps
        ''' RecFailed plus RecSuccess equal to RecCount, so a caller that relies on that must
        ''' enforce it.
        ''' </summary>
        Private RecCountField As Integer
        
        Private RecFailedField As Integer
        
        Private RecSuccessField As Integer
        
        ''' <summary>
        ''' IsMoneyBackField, MoneyBackCountField and MoneyBackLevelField are set separately. A
        ''' count or level can therefore be nonzero while the flag is False.
        ''' </summary>
        Private IsMoneyBackField As Boolean
        
        ''' <summary>
        ''' The property and the data member both use the spelling UserSteped, so changing that
        ''' spelling changes the wire element name.
        ''' </summary>
        Private UserStepedMasterField As Integer
        
        ''' <summary>
        ''' UserMasterField is a separate Integer, and nothing links it to UserStepedMasterField.
        ''' </summary>
        Private UserMasterField As Integer
        
        Private MoneyBackCountField As Integer
        
        Private MoneyBackLevelField As Integer
        
        ''' <summary>
        ''' MsgID and UserID have no Order, so they are written first, in alphabetical order.
        ''' Members with Order 2 to 26 follow in that order. Renaming either of these two moves it
        ''' on the wire.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true)>  _
        Public Property MsgID() As Long
            Get
                ' Every getter in these classes returns its field directly, so reading a property
                ' never raises PropertyChanged.
                Return Me.MsgIDField
            End Get
            Set
                ' PropertyChanged is raised only when the value actually changes. The same pattern
                ' applies to every value-type property below.
                If (Me.MsgIDField.Equals(value) <> true) Then
                    Me.MsgIDField = value
                    ' The field is assigned before the event is raised, so a handler that reads
                    ' MsgID back gets the new value. Swapping these two lines would hand handlers
                    ' the old value.
                    Me.RaisePropertyChanged("MsgID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' UserID also has no Order, so it is written right after MsgID, because M sorts before U.
        ''' </summary>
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
        
        ''' <summary>
        ''' Only the relative Order values matter, so starting at 2 leaves no gap in the output.
        ''' LinkID is still the third element, right after the two unordered members.
        ''' </summary>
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
        
        ''' <summary>
        ''' Tariff is written as an XML double, which has text forms for NaN and the infinities.
        ''' Those values therefore survive a round trip.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=4)>  _
        Public Property Tariff() As Double
            Get
                Return Me.TariffField
            End Get
            Set
                ' Double.Equals treats NaN as equal to NaN and 0.0 as equal to -0.0. So setting
                ' NaN over NaN, or -0.0 over 0.0, keeps the stored value and raises no event.
                If (Me.TariffField.Equals(value) <> true) Then
                    Me.TariffField = value
                    Me.RaisePropertyChanged("Tariff")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' MsgType travels as an unsigned byte element and is the fifth of the ordered members.
        ''' </summary>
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
        
        ''' <summary>
        ''' With EmitDefaultValue False, a Nothing body is left out of the output and stays Nothing
        ''' when read back. An empty string is not the default and is still written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=6)>  _
        Public Property Body() As String
            Get
                Return Me.BodyField
            End Get
            Set
                ' Strings are compared by reference, not by content. Assigning an equal string
                ' held in a different instance still replaces the field and raises
                ' PropertyChanged.
                If (Object.ReferenceEquals(Me.BodyField, value) <> true) Then
                    Me.BodyField = value
                    Me.RaisePropertyChanged("Body")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Udh follows the same EmitDefaultValue rule as Body: a Nothing value is omitted, while an
        ''' empty string is written.
        ''' </summary>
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
        
        ''' <summary>
        ''' How SendDate is written depends on its Kind. Utc gets a Z suffix, Local gets the local
        ''' offset and Unspecified gets neither, so the same ticks can mean different instants to a
        ''' reader in another time zone.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=8)>  _
        Public Property SendDate() As Date
            Get
                Return Me.SendDateField
            End Get
            Set
                ' Date.Equals compares ticks and ignores Kind. Assigning the same instant with a
                ' different Kind keeps the old value, Kind included, and raises nothing.
                If (Me.SendDateField.Equals(value) <> true) Then
                    Me.SendDateField = value
                    Me.RaisePropertyChanged("SendDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Sender and Receiver are optional on the wire. Input that omits them leaves Nothing here,
        ''' and callers must allow for that.
        ''' </summary>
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
        
        ''' <summary>
        ''' FirstLocation comes before CurrentLocation on the wire. Both are required, so reading
        ''' data that lacks either element throws.
        ''' </summary>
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
        
        ''' <summary>
        ''' Parts, like the other required Integers, is written even when it is zero.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=13)>  _
        Public Property Parts() As Integer
            Get
                Return Me.PartsField
            End Get
            Set
                If (Me.PartsField.Equals(value) <> true) Then
                    Me.PartsField = value
                    Me.RaisePropertyChanged("Parts")
                End If
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' Credit uses the same Double.Equals rules as Tariff. At Order 17 it sits between the
        ''' flags and Module on the wire.
        ''' </summary>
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
        
        ''' <summary>
        ''' Module is a keyword, hence the brackets. The data member and the change notification
        ''' both use the plain name "Module".
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=18)>  _
        Public Property [Module]() As Integer
            Get
                Return Me.ModuleField
            End Get
            Set
                If (Me.ModuleField.Equals(value) <> true) Then
                    Me.ModuleField = value
                    Me.RaisePropertyChanged("Module")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RecCount, RecFailed and RecSuccess are written in that order, as Order 19, 20 and 21.
        ''' </summary>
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
        
        ''' <summary>
        ''' UserStepedMaster and UserMaster are written as Order 23 and 24, between IsMoneyBack and
        ''' the two MoneyBack counters.
        ''' </summary>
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
        
        ''' <summary>
        ''' MoneyBackLevel has the highest Order, 26, so it is the last element of a MessagesBL. A
        ''' new member meant to follow it needs Order 27 or higher; one with no Order would be
        ''' written before LinkID instead.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(IsRequired:=true, Order:=26)>  _
        Public Property MoneyBackLevel() As Integer
            Get
                Return Me.MoneyBackLevelField
            End Get
            Set
                If (Me.MoneyBackLevelField.Equals(value) <> true) Then
                    Me.MoneyBackLevelField = value
                    Me.RaisePropertyChanged("MoneyBackLevel")
                End If
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' KnownType lets a member declared as BaseBL carry a MessagesBL on the wire. Any other
    ''' subclass sent that way must be listed here too, or serialization fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="BaseBL", [Namespace]:="http://tempuri.org/"),  _
     System.Runtime.Serialization.KnownTypeAttribute(GetType(MessagesBL))>  _
    Public Class BaseBL
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' NonSerialized keeps unknown XML out of the [Serializable] formatters.
        ''' DataContractSerializer still fills ExtensionData on read and writes it back, so elements
        ''' this contract does not know about survive a round trip.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' ExtensionData is a plain get and set that raises no change notification. The serializer
        ''' assigns it while reading and reads it again when writing. Setting it to Nothing drops
        ''' the unknown elements from the next write.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' VB lets RaiseEvent run only in the class that declares the event. MessagesBL therefore
        ''' raises this event through the protected RaisePropertyChanged rather than directly.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' RaiseEvent does nothing when no handler is attached. Handlers run synchronously on the
        ''' thread that set the property. During deserialization the object is new and has no
        ''' handlers yet.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            ' The sender argument is Me, so handlers attached to a MessagesBL receive the derived
            ' object and can cast it.
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    ''' <summary>
    ''' Recipient record for a message. It does not derive from BaseBL, so it has its own
    ''' ExtensionData and PropertyChanged. Every member is an optional String, and a missing element
    ''' leaves Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.Serializable(),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MsgReceptions", [Namespace]:="http://tempuri.org/")>  _
    Public Class MsgReceptions
        Inherits Object
        Implements System.Runtime.Serialization.IExtensibleDataObject, System.ComponentModel.INotifyPropertyChanged
        
        ''' <summary>
        ''' This field plays the same role as the one in BaseBL. The [Serializable] formatters skip
        ''' it, but DataContractSerializer fills it on read and writes it back.
        ''' </summary>
        <System.NonSerializedAttribute()>  _
        Private extensionDataField As System.Runtime.Serialization.ExtensionDataObject
        
        ''' <summary>
        ''' Every field here starts as Nothing and carries OptionalField, so the [Serializable]
        ''' formatters also accept data that lacks any of them.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecNumberField As String
        
        ''' <summary>
        ''' SendDate here is a String, not a Date as in MessagesBL. Any parsing is left to the
        ''' caller.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private SendDateField As String
        
        ''' <summary>
        ''' RecStatusField and DeliveryStatusField are free text, and the class enforces no set of
        ''' allowed values.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecStatusField As String
        
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private DeliveryStatusField As String
        
        ''' <summary>
        ''' RecIDField is a String, unlike the numeric IDs in MessagesBL, so leading zeros and
        ''' non-digit text are kept exactly as sent.
        ''' </summary>
        <System.Runtime.Serialization.OptionalFieldAttribute()>  _
        Private RecIDField As String
        
        ''' <summary>
        ''' MsgReceptions does not inherit BaseBL, so it keeps its own ExtensionData. Unknown
        ''' elements of a recipient record are held here.
        ''' </summary>
        Public Property ExtensionData() As System.Runtime.Serialization.ExtensionDataObject Implements System.Runtime.Serialization.IExtensibleDataObject.ExtensionData
            Get
                Return Me.extensionDataField
            End Get
            Set
                Me.extensionDataField = value
            End Set
        End Property
        
        ''' <summary>
        ''' RecNumber and SendDate have no Order and come first alphabetically. RecStatus,
        ''' DeliveryStatus and RecID follow as Order 2, 3 and 4, so RecID is written last.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property RecNumber() As String
            Get
                Return Me.RecNumberField
            End Get
            Set
                ' Comparison is by reference, as in MessagesBL, so assigning an equal string from
                ' another instance still raises RecNumber.
                If (Object.ReferenceEquals(Me.RecNumberField, value) <> true) Then
                    Me.RecNumberField = value
                    Me.RaisePropertyChanged("RecNumber")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' SendDate has no Order and sorts after RecNumber, so it is the second element written.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false)>  _
        Public Property SendDate() As String
            Get
                Return Me.SendDateField
            End Get
            Set
                If (Object.ReferenceEquals(Me.SendDateField, value) <> true) Then
                    Me.SendDateField = value
                    Me.RaisePropertyChanged("SendDate")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' RecStatus, at Order 2, is the first ordered member and follows the two unordered ones.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=2)>  _
        Public Property RecStatus() As String
            Get
                Return Me.RecStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecStatusField, value) <> true) Then
                    Me.RecStatusField = value
                    Me.RaisePropertyChanged("RecStatus")
                End If
            End Set
        End Property
        
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=3)>  _
        Public Property DeliveryStatus() As String
            Get
                Return Me.DeliveryStatusField
            End Get
            Set
                If (Object.ReferenceEquals(Me.DeliveryStatusField, value) <> true) Then
                    Me.DeliveryStatusField = value
                    Me.RaisePropertyChanged("DeliveryStatus")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' Every member here has EmitDefaultValue False. A record whose five fields are all Nothing
        ''' therefore serializes as an empty element, and reading that element back gives all five
        ''' as Nothing.
        ''' </summary>
        <System.Runtime.Serialization.DataMemberAttribute(EmitDefaultValue:=false, Order:=4)>  _
        Public Property RecID() As String
            Get
                Return Me.RecIDField
            End Get
            Set
                If (Object.ReferenceEquals(Me.RecIDField, value) <> true) Then
                    Me.RecIDField = value
                    Me.RaisePropertyChanged("RecID")
                End If
            End Set
        End Property
        
        ''' <summary>
        ''' This event is separate from the one in BaseBL, and handlers attached here see only
        ''' MsgReceptions changes.
        ''' </summary>
        Public Event PropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
        
        ''' <summary>
        ''' Each setter in this class calls this method with its property name as a literal, and
        ''' every literal matches its data member name. Renaming a property without updating its
        ''' literal would send handlers a stale name.
        ''' </summary>
        Protected Sub RaisePropertyChanged(ByVal propertyName As String)
            RaiseEvent PropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(propertyName))
        End Sub
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"),  _
     System.Runtime.Serialization.DataContractAttribute(Name:="MessageLocation", [Namespace]:="http://tempuri.org/")>  _
    Public Enum MessageLocation As Integer
        
        ''' <summary>
        ''' EnumMember without a Value writes the member name, not the number, so renaming a member
        ''' changes the wire form even if its number stays. Received is 0, so an uninitialized
        ''' MessageLocation holds Received.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Received = 0
        
        ''' <summary>
        ''' Sent is 1 only in memory; on the wire it is the text Sent.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Sent = 1
        
        ''' <summary>
        ''' A value with no named member, such as CType(3, MessageLocation), cannot be written.
        ''' Incoming text other than these three names fails to read.
        ''' </summary>
        <System.Runtime.Serialization.EnumMemberAttribute()>  _
        Removed = 2
    End Enum
End Namespace
