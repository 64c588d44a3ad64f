' Starts, for the whole test run, the stand-ins the program's jobs reach: the SQL Server stand-in on
' 127.0.0.1,14330 (as Connect.ows names it, with a fresh data folder) and the SMS gateways site on
' 127.0.0.1:18080 (as stubs/SmsGateways/StandIns.config, this test assembly's .config, names it).
Public Class StandIns
    Implements IDisposable

    Public Shared ReadOnly Root As String = FindRoot()
    Public Const GatewaysUrl As String = "http://127.0.0.1:18080/"
    Private ReadOnly Servers As New List(Of Process)
    Private ReadOnly DataFolder As String = Path.Combine(Path.GetTempPath(), "smsservice-tests-" & Guid.NewGuid.ToString("N"))

    Public Sub New()
        ' The first use of System.Web (a SOAP proxy reaches it) makes Mono put System.Web's configuration system in
        ' place, which in a test domain (no entry assembly) finds neither appSettings nor system.serviceModel:
        ' it is brought in here, once, and the domain's own configuration system put back.
        Dim system = GetType(Configuration.ConfigurationManager).GetField("configSystem", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        Dim own = system.GetValue(Nothing)
        Runtime.CompilerServices.RuntimeHelpers.RunClassConstructor(Type.GetType("System.Web.HttpRuntime, System.Web, Version=4.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a").TypeHandle)
        system.SetValue(Nothing, own)
        ' Mono's settings provider reads the entry assembly's .config, which a test run lacks: the program's
        ' settings are taken from this assembly's .config here, as the program's own .config gives them in a run.
        Dim section = CType(Configuration.ConfigurationManager.GetSection("applicationSettings/SMS_SERVICE.My.MySettings"), Configuration.ClientSettingsSection)
        For Each setting As Configuration.SettingElement In section.Settings
            SMS_SERVICE.My.MySettings.Default(setting.Name) = setting.Value.ValueXml.InnerText
        Next
        Start(Path.Combine(Root, "stubs/SqlServer/bin/Debug/net48/SqlServer.exe"), "14330 " & DataFolder, "listening")
        Start(Path.Combine(Root, "stubs/SmsGateways/Site/bin/Host.exe"), "18080", "Listening")
    End Sub

    Private Shared Function FindRoot() As String
        Dim dir As String = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(dir, "stubs"))
            dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Return dir
    End Function

    ' Runs a stand-in under mono and waits for the line that says it listens.
    Private Sub Start(exe As String, args As String, readyText As String)
        Dim info As New ProcessStartInfo("mono", """" & exe & """ " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Dim p As Process = Process.Start(info)
        Servers.Add(p)
        Dim line As String = p.StandardOutput.ReadLine()
        Do Until line Is Nothing OrElse line.Contains(readyText)
            line = p.StandardOutput.ReadLine()
        Loop
        If line Is Nothing Then Throw New InvalidOperationException(exe & " did not start")
        Dim rest As New Threading.Thread(Sub() p.StandardOutput.ReadToEnd()) With {.IsBackground = True}
        rest.Start()
    End Sub

    ' Asks the gateways stand-in's store (/_store) and returns its JSON answer.
    Public Shared Function Store(query As String) As String
        Using web As New Net.WebClient With {.Encoding = Text.Encoding.UTF8}
            Return web.DownloadString(GatewaysUrl & "_store?" & query)
        End Using
    End Function

    ' Runs SQL on the program's database through the program's own data access.
    Public Shared Function Sql(query As String) As DataTable
        Return clsDATA.GetDataTable(query)
    End Function

    ' Runs SQL the test sets up with, failing the test (not showing the program's message box) on an error.
    Public Shared Sub Exec(query As String)
        Dim message As String = ""
        Assert.True(clsDATA.ExecuteSQLByParameter(query, New List(Of omgParameterValue), 0, message), message)
    End Sub

    Public Shared Function Row(smsId As Long) As DataRow
        Return Sql("SELECT * FROM tbl_SMS WHERE SMS_ID = " & smsId).Rows(0)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each p As Process In Servers
            If Not p.HasExited Then p.Kill()
        Next
        Try
            Directory.Delete(DataFolder, True)
        Catch
        End Try
    End Sub
End Class

<CollectionDefinition("StandIns")>
Public Class StandInsCollection
    Implements ICollectionFixture(Of StandIns)
End Class
