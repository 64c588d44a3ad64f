Namespace My
    ' The start: the user comes from the command line, the company and dongle server from Connect.ows;
    ' frmSMSCartable is the main form.
    Partial Friend Class MyApplication
        Protected Overrides Sub OnCreateMainForm()
            Dim connectFile As New clsIniFile(My.Application.Info.DirectoryPath & "\Connect.ows")
            PUBUser.UserID = If(My.Application.CommandLineArgs.Count > 0, My.Application.CommandLineArgs(0), "")
            PUBUser.User_CompanyCode = Val(connectFile.GetString("Settings", "Company", "99"))
            PUBUser.DongleServer = connectFile.GetString("Settings", "DongleServer", "(none)")
            Me.MainForm = Global.SMS_SERVICE.frmSMSCartable
        End Sub
    End Class
End Namespace
