''' <summary>
''' Holds program-wide shared state (the current user record and helper objects) and builds the
''' database connection string. GetConnectionInfo prefers a settings file beside the executable and
''' takes the password from a numbered table, a company lookup or an encoded stored value; without
''' that file it falls back to a registry value. EncryptData and DecryptData are a matching
''' Base64-and-prefix pair, and every stored password passes through DecryptData.
''' </summary>
Module mdlMain
    ''' <summary>
    ''' As a structure, PUBUser holds zero, False and Nothing fields until something assigns them,
    ''' and other code reads its fields in place.
    ''' </summary>
    Public PUBUser As PubSystem
    Public clsDATA As New clsDataAccess("")
    Public ClsPublic As New clsPublics
    ''' <summary>
    ''' Fixed prefix shared by EncryptData and DecryptData; changing it makes every value encoded
    ''' earlier decode wrongly or fail.
    ''' </summary>
    Private OLE32 As String = "Kernel32"
    Public ClsGenrals As New clsGeneral

    ''' <summary>
    ''' Evaluated once when the module initializes, from the same registry value GetConnectionInfo
    ''' falls back to.
    ''' </summary>
    Public SqlConnectionString As String = DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\WelleTia\Products\SAM", "4.0", ""))

    ''' <summary>
    ''' Prepends the prefix, takes the UTF-8 bytes and returns their Base64 text, so DecryptData of
    ''' the result gives back Pass.
    ''' </summary>
    Public Function EncryptData(ByVal Pass As String) As String

        Return System.Convert.ToBase64String((System.Text.Encoding.UTF8.GetBytes(OLE32 & Pass)))

    End Function

    Public Function DecryptData(ByVal Pass As String) As String
        Try
            ' Reverses EncryptData step by step, then drops as many leading characters as the
            ' prefix has, without checking that they really are the prefix.
            Return System.Text.Encoding.UTF8.GetString(System.Convert.FromBase64String(Pass)).Remove(0, OLE32.Length)
        Catch e As Exception
            Return "Error Decrypt Data ."
        End Try
    End Function

    Public Function GetConnectionInfo() As String
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\" & "Connect.ows") Then
            Dim _fileReader As New clsIniFile(My.Application.Info.DirectoryPath & "\" & "Connect.ows")
            Dim _dbName As String = _fileReader.GetString("Settings", "Database", "(none)")
            Dim _server As String = _fileReader.GetString("Settings", "ServerName", "(none)")
            Dim _userName As String = _fileReader.GetString("Settings", "UserName", "(none)")
            Dim _dongleServer As String = _fileReader.GetString("Settings", "DongleServer", "(none)")
            Dim _sqlDatabasePassword As String = _fileReader.GetString("Settings", "Password", "(none)")
            Dim _sqlCompanyCode As String = _fileReader.GetString("Settings", "Company", "99")
            Dim _sqlCompanyName As String = _fileReader.GetString("Settings", "client", "99")
            ' Val reads the leading number, so "3" gives 3, while "0" or "-1" is not positive and
            ' skips the numbered table.
            Dim _SqlPasswordID As Integer = Val(_fileReader.GetString("Settings", "PasswordID", "-1"))
            If (_SqlPasswordID > 0) Then
                _sqlDatabasePassword = getValueSubmit(_SqlPasswordID)
            ElseIf _sqlDatabasePassword.Trim = "(none)" Or _sqlDatabasePassword.Trim Is Nothing Then
                _sqlDatabasePassword = getServerDbPassword(PUBUser.User_CompanyCode, PUBUser.User_WebServerType)
            Else
                _sqlDatabasePassword = DecryptData(_sqlDatabasePassword)
            End If
            ' The server names ".", "(local)" and ".\sqlexpress" (the last in any letter case) use
            ' Windows authentication and ignore the user name and password; any other server gets
            ' SQL login credentials.
            If _server = "." Or _server = "(local)" Or LCase(_server) = ".\sqlexpress" Then
                Return "Data Source=" & _server & ";Initial Catalog=" & _dbName & _
                      ";Persist Security Info=False;Integrated Security=SSPI "
            Else
                Return "Data Source=" & _server & ";Initial Catalog=" & _dbName & _
                    ";Persist Security Info=True;User ID=" & _userName & _
                    ";Password=" & _sqlDatabasePassword & ""
            End If
        Else
            ' Without the settings file the whole connection string comes from the registry and is
            ' decoded in the same way.
            Return DecryptData(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\WelleTia\Products\SAM", "4.0", ""))
        End If
    End Function

    Public Function getValueSubmit(ByVal mPassword As Integer) As String
        ' IDs 1 to 4 each decode their own stored value; any other ID takes Case Else.
        Select Case mPassword
            Case 1
                Return DecryptData("")
            Case 2
                Return DecryptData("")
            Case 3
                Return DecryptData("")
            Case 4
                Return DecryptData("")
            Case Else
                Return DecryptData("")
        End Select
    End Function

    Public Function getServerDbPassword(ByVal CompanyID As Integer, ByVal User_WebServerType As Integer) As String
        ' Codes 6, 9, anything above 10 and negative codes fall to Case Else; only codes 4 and 5
        ' also depend on the web-server type, where 1 picks the first branch.
        Select Case CompanyID
            Case 0
                Return DecryptData("")
            Case 1
                Return DecryptData("")
            Case 2
                Return DecryptData("")
            Case 3
                Return DecryptData("")
            Case 4
                If User_WebServerType = 1 Then
                    Return DecryptData("")
                Else
                    Return DecryptData("")
                End If
            Case 5
                If User_WebServerType = 1 Then
                    Return DecryptData("")
                Else
                    Return DecryptData("")
                End If
            Case 7
                Return DecryptData("")
            Case 8
                Return DecryptData("")
            Case 10
                Return DecryptData("")
            Case Else
                Return DecryptData("")
        End Select
    End Function

#Region "اطلاعات سیستمی"
    ''' <summary>
    ''' Value type for the signed-in user's session, rights and working-year settings; a copy is
    ''' independent, so changes must be made on PUBUser itself.
    ''' </summary>
    Public Structure PubSystem

        Public ApplicationID As Long
        Public ApplicationCompany As Long
        Public ApplicationGroup As Long
        Public DatabaseServerName As String
        Public DongleServer As String
        Public isDongleServer As Boolean
        Public isSingleUser As Boolean
        Public AccountTerm As Long
        Public User_LastFormNumber As Long
        Public UserID As String
        Public User_InvCode As Integer
        Public User_TinySerialID As String
        Public User_isServer As Boolean
        Public User_CompanyCode As Integer
        Public User_AgentCode As Integer
        Public User_RecpitOK As Boolean
        Public User_AddNew As Boolean
        Public User_Delete As Boolean
        Public User_Edit As Boolean
        Public User_Report As Boolean
        Public GroupCode As Integer
        Public User_Admin As Boolean
        Public UserType As Boolean
        Public TodayDate As String
        Public TimeNow As String
        Public User_CustomerID As Long
        Public User_Name As String
        Public User_StartDate As String
        Public User_Active As Boolean
        Public User_PassWord As String
        Public User_Save As Boolean
        Public User_Cancel As Boolean
        Public User_ReciptFactor1 As Boolean
        Public User_ReciptFactor2 As Boolean
        Public User_SerialNumber As String
        Public User_WebServerConnectionString As String
        Public User_WebServerType As Integer
        Public User_isServerTypeClient As Integer
        Public User_BackUp As Boolean
        Public User_Restore As Boolean
        Public User_Enters As Long
        Public User_Exits As Long
        Public User_WorkTime As Long
        Public User_ActNums As Long
        Public User_LastShift As Byte
        Public User_Shift As Byte
        Public YearWork As Integer
        Public YearWorkActive As Boolean
        Public YearWorkFrom As String
        Public YearWorkTo As String
        Public StationNO As Long
        Public TodayFarsi As String
        Public ActiveDateFarsi As String
        Public ActiveToDateFarsi As String
        Public ActiveFromDateFarsi As String
    End Structure

#End Region

End Module
