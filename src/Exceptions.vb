#Region "-Result types of the Ahra web service: <Exceptions>"

Public Class Exceptions
    ' ExceptionType of a call that raised no error (same value as ErrorHandler.ExceptionTypes.Successfull).
    Public Enum ExceptionTypes
        None = 0
    End Enum
End Class
#End Region
