' Stand-in for ADODB.Stream (the ADODB COM library is not on this machine): a binary stream over
' memory with the members clsGeneral calls.
Namespace ADODB
    Public Class Stream
        Private mData As System.IO.MemoryStream
        Public Property Type As Integer = 1

        ' An Image given as the source is taken in as its PNG bytes.
        Public Sub Open(Optional ByVal Source As Object = Nothing)
            mData = New System.IO.MemoryStream
            If TypeOf Source Is Image Then CType(Source, Image).Save(mData, Imaging.ImageFormat.Png)
        End Sub

        Public Sub Write(ByVal Buffer As Object)
            Dim bytes() As Byte = CType(Buffer, Byte())
            mData.Write(bytes, 0, bytes.Length)
        End Sub

        ' Options 2 overwrites an existing file; 1 refuses to.
        Public Sub SaveToFile(ByVal FileName As String, Optional ByVal Options As Integer = 1)
            If Options <> 2 AndAlso System.IO.File.Exists(FileName) Then Throw New System.IO.IOException("File already exists: " & FileName)
            System.IO.File.WriteAllBytes(FileName, mData.ToArray)
        End Sub

        Public Sub LoadFromFile(ByVal FileName As String)
            mData = New System.IO.MemoryStream(System.IO.File.ReadAllBytes(FileName))
        End Sub

        Public Function Read() As Object
            Return mData.ToArray
        End Function

        Public Sub Close()
            mData = Nothing
        End Sub
    End Class
End Namespace
