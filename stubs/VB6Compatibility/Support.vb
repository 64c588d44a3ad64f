' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility is not on this
' machine): VB6.Format, handed on to Visual Basic's own Format.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    <HideModuleName()>
    Public Module Support
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "") As String
            Return Strings.Format(Expression, Style)
        End Function
    End Module
End Namespace
