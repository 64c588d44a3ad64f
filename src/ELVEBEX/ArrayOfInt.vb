Namespace ELVEBEX

    '''<remarks/>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Runtime.Serialization", "4.0.0.0"), _
     System.Runtime.Serialization.CollectionDataContractAttribute(Name:="ArrayOfInt", [Namespace]:="http://tempuri.org/", ItemName:="int")>
    Public Class ArrayOfInt
        Inherits System.Collections.Generic.List(Of Integer)
    End Class
End Namespace
