' Modem mode of the main window: the service pass of frmSMSCartable, started as the Start
' button starts it or at load with TurnOn=1, with lines set in gsmconfig.dll and the GsmComm stand-in's
' modem folders.
<Collection("StandIns")>
Public Class GsmModemTests
    Implements IDisposable

    ''' <summary>
    ''' A fresh folder per test instance, pointed to by GSMCOMM_ROOT, so no two tests share modem
    ''' folders.
    ''' </summary>
    Private ReadOnly Modems As String = Path.Combine(Path.GetTempPath(), "gsm-tests-" & Guid.NewGuid.ToString("N"))
    ''' <summary>
    ''' The lines file lives beside the program, so the tests take it over for their run.
    ''' </summary>
    Private ReadOnly ConfigPath As String = Path.Combine(SMS_SERVICE.My.MyProject.Application.Info.DirectoryPath, "gsmconfig.dll")
    ''' <summary>
    ''' Bytes of the config file found at start, written back in Dispose; Nothing when there was
    ''' none.
    ''' </summary>
    Private ReadOnly SavedConfig As Byte()
    ''' <summary>
    ''' Restored in Dispose; Nothing there removes the variable again.
    ''' </summary>
    Private ReadOnly SavedRoot As String = Environment.GetEnvironmentVariable("GSMCOMM_ROOT")

    Public Sub New()
        ' Any existing config is moved aside so only the lines a test adds are read; xUnit builds
        ' a new instance for every test, so this and Dispose run around each one.
        If File.Exists(ConfigPath) Then SavedConfig = File.ReadAllBytes(ConfigPath) : File.Delete(ConfigPath)
        Environment.SetEnvironmentVariable("GSMCOMM_ROOT", Modems)
        ' An empty queue, no line routing, no reservation or agent of these tests.
        StandIns.Sql("DELETE tbl_SMS WHERE SMS_Status = 0 OR SMS_Number LIKE N'0912777%'")
        StandIns.Sql("DELETE tbl_BaseConfig WHERE BC_Group = 7 AND BC_Row = 3")
        StandIns.Sql("DELETE tbl_Reserv WHERE RE_ID = 7001")
        StandIns.Sql("DELETE tbl_Customer WHERE CU_ID = 7001")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Puts the earlier config back, or removes the file this test created.
        If SavedConfig IsNot Nothing Then File.WriteAllBytes(ConfigPath, SavedConfig) Else File.Delete(ConfigPath)
        Environment.SetEnvironmentVariable("GSMCOMM_ROOT", SavedRoot)
        ' The routing row inserted by the routing test must not reach later tests.
        StandIns.Sql("DELETE tbl_BaseConfig WHERE BC_Group = 7 AND BC_Row = 3")
        ' Removes the modem folders with their sent and inbox files.
        If Directory.Exists(Modems) Then Directory.Delete(Modems, True)
    End Sub

    ' A modem line as the settings dialog saves it (section SMS, SMS1, ...), with a modem on its port.
    Private Sub AddLine(section As String, port As Integer, active As Boolean)
        ' Each call opens the file anew and adds one section; values are encrypted as the settings
        ' dialog writes them.
        Dim ini As New clsIniFile(ConfigPath)
        ini.WriteString(section, "SmsDevice", EncryptData("0"))
        ini.WriteString(section, "Speed", EncryptData("115200"))
        ini.WriteString(section, "Time", EncryptData("300"))
        ' Device is written as "port-COMport", e.g. port 2 gives "2-COM2".
        ini.WriteString(section, "Device", EncryptData(port & "-COM" & port))
        ini.WriteString(section, "Storage", EncryptData("SIM"))
        ' StatusIndex 1 makes the line active; 0 leaves it configured but idle.
        ini.WriteString(section, "StatusIndex", EncryptData(If(active, "1", "0")))
        ' The COMn folder under the root is the modem this line's port finds.
        Directory.CreateDirectory(Path.Combine(Modems, "COM" & port))
    End Sub

    ' Start (its first pass runs at once) and Pause, in modem mode.
    Private Shared Sub RunPass()
        PUBUser.UserID = "1"
        Dim form As New frmSMSCartable
        ' RadioButton1 chooses modem mode before Start runs.
        form.RadioButton1.Checked = True
        ' The click handlers are private, so they are invoked by reflection in this order: Start,
        ' whose first pass runs at once, then Pause so the timer sends nothing more.
        For Each name As String In {"btnSend_Click", "btnPause_Click"}
            GetType(frmSMSCartable).GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
        Next
    End Sub

    Private Shared Sub Queue(number As String, text As String, line As Integer)
        ' The last argument is the line: 0 lets any line send it, 1 routes it to the line of
        ' section SMS1.
        Assert.True(New clsSMS().AddToSmsList(number, text, 0, " ", 0, Today, 0, "", 0, 0, 0, 0, 0, line))
    End Sub

    Private Function Sent(port As Integer) As String()
        Dim folder As String = Path.Combine(Modems, "COM" & port, "sent")
        If Not Directory.Exists(folder) Then Return {}
        ' Files are sorted by name so several sent messages come back in a stable order; a missing
        ' sent folder gives an empty array.
        Return Directory.GetFiles(folder).OrderBy(Function(f) f).Select(Function(f) File.ReadAllText(f)).ToArray()
    End Function

    Private Shared Function Row(number As String) As DataRow
        Return StandIns.Sql("SELECT SMS_DESC, SMS_Status, SMS_LINE FROM tbl_SMS WHERE SMS_Number = N'" & number & "'").Rows(0)
    End Function

    <Fact>
    Public Sub APassSendsTheQueueThroughTheActiveLines()
        AddLine("SMS", 1, True)
        AddLine("SMS1", 2, True)
        AddLine("SMS2", 3, False)
        Queue("09127770001", "اول", 0)
        Queue("09127770002", "second", 0)
        ' Three rows for two active lines: each line sends one row in a pass, so the third must
        ' wait.
        Queue("09127770007", "third", 0)

        RunPass()

        Assert.Equal({"09127770001" & vbCrLf & "اول"}, Sent(1))
        Assert.Equal({"09127770002" & vbCrLf & "second"}, Sent(2))
        Assert.Empty(Sent(3))
        Assert.Equal(1, Row("09127770001")("SMS_Status"))
        ' SMS_LINE records which line sent the row: section SMS is 0, SMS1 is 1.
        Assert.Equal(0, Row("09127770001")("SMS_LINE"))
        Assert.Equal(1, Row("09127770002")("SMS_Status"))
        Assert.Equal(1, Row("09127770002")("SMS_LINE"))
        ' The inactive line sent nothing: the third row waits for the next pass.
        Assert.Equal(0, Row("09127770007")("SMS_Status"))
    End Sub

    <Fact>
    Public Sub WithRoutingOnlyTheRoutedLineSendsItsRowsAndTheOthersSendTheRest()
        ' Base config (7,3) with check 1 turns routing on for this test; the constructor and
        ' Dispose remove it.
        StandIns.Sql("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (7, 3, 1, N'', 1)")
        AddLine("SMS", 1, True)
        AddLine("SMS1", 2, True)
        Queue("09127770003", "for line 1", 1)
        Queue("09127770004", "for any line", 0)

        RunPass()

        ' The row for any line goes out through SMS on COM1, since SMS1 is taken by the row routed
        ' to it.
        Assert.Equal({"09127770004" & vbCrLf & "for any line"}, Sent(1))
        Assert.Equal({"09127770003" & vbCrLf & "for line 1"}, Sent(2))
    End Sub

    <Fact>
    Public Sub APassStoresWhatTheModemsReceivedAndEmptiesTheirInboxes()
        AddLine("SMS", 1, True)
        AddLine("SMS1", 2, True)
        ' A job (reservation 7001) of the agent 09127770006, who answers it with "@7001-5".
        StandIns.Sql("INSERT INTO tbl_Customer (CU_ID, CU_TYPE2, CU_Mobile) VALUES (7001, 1, N'09127770006')")
        ' Reservation 7001 starts at status 1 with agent 7001 as CU_ID2, so the agent's message
        ' can change it.
        StandIns.Sql("INSERT INTO tbl_Reserv (RE_ID, CU_ID2, RE_PayDate, RE_Status) VALUES (7001, 7001, N'', 1)")
        Directory.CreateDirectory(Path.Combine(Modems, "COM1", "inbox"))
        Directory.CreateDirectory(Path.Combine(Modems, "COM2", "inbox"))
        ' An inbox file holds the sender, the time and the text, one per line with LF between.
        File.WriteAllText(Path.Combine(Modems, "COM1", "inbox", "1.txt"), "09127770005" & vbLf & "2024-03-20 10:15:00" & vbLf & "سلام")
        File.WriteAllText(Path.Combine(Modems, "COM2", "inbox", "4.txt"), "09127770006" & vbLf & "2024-03-20 10:16:00" & vbLf & "@7001-5")

        RunPass()

        Assert.Equal("سلام", Row("09127770005")("SMS_DESC"))
        Assert.Equal(11, Row("09127770005")("SMS_Status"))
        Assert.Equal(0, Row("09127770005")("SMS_LINE"))
        Assert.Equal("@7001-5", Row("09127770006")("SMS_DESC"))
        Assert.Equal(11, Row("09127770006")("SMS_Status"))
        Assert.Equal(1, Row("09127770006")("SMS_LINE"))
        Assert.Empty(Directory.GetFiles(Path.Combine(Modems, "COM1", "inbox")))
        Assert.Empty(Directory.GetFiles(Path.Combine(Modems, "COM2", "inbox")))
        ' The "@7001-5" message set reservation 7001 to status 5 in the same pass.
        Assert.Equal(5, StandIns.Sql("SELECT RE_Status FROM tbl_Reserv WHERE RE_ID = 7001").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub WithTurnOnTheWindowLoadsAndItsFirstPassSendsTheQueue()
        AddLine("SMS", 1, True)
        ' TurnOn is written in plain text, unlike the line settings.
        Call New clsIniFile(ConfigPath).WriteString("SMS", "TurnOn", "1")
        Queue("09127770008", "at load", 0)
        Dim form As frmSMSCartable = MainWindowTests.OpenMainWindow()
        Try
            ' An enabled timer shows the service started itself at load.
            Assert.True(form.Timer1.Enabled)
            Assert.Equal({"09127770008" & vbCrLf & "at load"}, Sent(1))
            Assert.Equal(1, Row("09127770008")("SMS_Status"))
        Finally
            ' A running service would go on sending other tests' rows from its timer.
            form.btnPause.PerformClick()
        End Try
    End Sub
End Class
