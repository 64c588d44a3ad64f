Imports System.Reflection
Imports System.Windows.Forms
Imports NPOI.XSSF.UserModel

' The main window (frmSMSCartable) and its dialogs, under X: the forms are shown non-modally and
' driven by their buttons; where the program opens a dialog with ShowDialog the dialog is driven directly.
' A main window is never closed here: closing it disposes it, and its Disposed handler ends the process.
<Collection("StandIns")>
Public Class MainWindowTests

    Private Shared ReadOnly ConfigFile As String = Global.SMS_SERVICE.My.MyProject.Application.Info.DirectoryPath & "\gsmconfig.dll"

    ' The main window as the start opens it for user "1" (who has form 147).
    Friend Shared Function OpenMainWindow() As frmSMSCartable
        ' The user id is shared state that other tests change (the new-message test sets "2"), so
        ' it is set before each construction; the window's load checks form access for whoever is
        ' current, and only user "1" passes.
        PUBUser.UserID = "1"
        Dim main As New frmSMSCartable
        ' Show raises Load, which fills the grids; DoEvents then pumps the messages queued during
        ' loading so that callers read a settled window.
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>
    ''' Reads the grid's bound DataTable rather than its displayed rows, so a hidden grid still
    ''' reports its rows; a DataSource that is not a DataTable makes DirectCast throw.
    ''' </summary>
    Private Shared Function Numbers(grid As DataGridView) As List(Of String)
        Dim list As New List(Of String)
        For Each row As DataRow In DirectCast(grid.DataSource, DataTable).Rows
            list.Add(row("SMS_Number").ToString)
        Next
        Return list
    End Function

    ''' <summary>
    ''' Rows come back ordered by SMS_ID, so Rows(0) is the earliest row queued for that number.
    ''' </summary>
    Private Shared Function Status(number As String) As DataTable
        Return StandIns.Sql("SELECT SMS_Status, SMS_Flag, SMS_DESC FROM tbl_SMS WHERE SMS_Number = N'" & number & "' ORDER BY SMS_ID")
    End Function

    ''' <summary>
    ''' Writes the row straight through the program's data layer, bypassing frmSmsValue, so the
    ''' number is stored exactly as given; status 0, 1 and 11 land in the draft, sent and received
    ''' grids respectively (see the grid test below).
    ''' </summary>
    Private Shared Sub Queue(number As String, status As Integer, Optional persianDate As String = "1402/01/01")
        clsDATA.ExecuteSQL("INSERT INTO tbl_SMS (SMS_Number, SMS_DESC, SMS_Flag, SMS_Date, SMS_Status, SMS_LINE) VALUES (N'" & number & "', N'متن', 0, N'" & persianDate & "', " & status & ", 0)")
    End Sub

    ''' <summary>
    ''' Every number used in this file starts with 0912555, so this removes each test's rows and
    ''' nothing else; tests call it both before and after their work.
    ''' </summary>
    Private Shared Sub Clean()
        clsDATA.ExecuteSQL("DELETE tbl_SMS WHERE SMS_Number LIKE N'0912555%'")
    End Sub

    ' Runs a job with gsmconfig.dll in the test bin folder holding the given [SMS] values (encrypted as the
    ' program writes them, TurnOn plain), then puts back what was there before.
    Private Shared Sub WithConfig(values As Dictionary(Of String, String), job As Action)
        ' Nothing marks "no file before", so the Finally deletes the file instead of leaving an
        ' empty one behind.
        Dim before As String = If(File.Exists(ConfigFile), File.ReadAllText(ConfigFile), Nothing)
        Try
            ' Truncating first means the file holds only the given keys, so sections from an
            ' earlier file (such as SMS3) cannot leak into the job.
            File.WriteAllText(ConfigFile, "")
            Dim ini As New clsIniFile(ConfigFile)
            For Each pair In values
                ini.WriteString("SMS", pair.Key, If(pair.Key = "TurnOn", pair.Value, EncryptData(pair.Value)))
            Next
            job()
        Finally
            If before Is Nothing Then File.Delete(ConfigFile) Else File.WriteAllText(ConfigFile, before)
        End Try
    End Sub

    ''' <summary>
    ''' The check is called alone for user "2" because opening the window for a refused user would
    ''' end the test process.
    ''' </summary>
    <Fact>
    Public Sub MainWindowOpensForAUserWithForm147Only()
        ' A user without form 147 is refused by this check before the window loads (message, then the end).
        Assert.False(ClsGenrals.CheckUserAccessFrom("2", 147))
        Dim main As frmSMSCartable = OpenMainWindow()
        Assert.True(main.Visible)
        Assert.False(main.IsDisposed)
        ' A DataTable as DataSource shows that Load ran and bound the draft grid.
        Assert.IsType(Of DataTable)(main.DataGridViewDraft.DataSource)
    End Sub

    <Fact>
    Public Sub GridsSplitVwSmsByStatusAndTheTreePicksOne()
        Clean()
        ' One row per status: 0 is meant for the draft grid, 1 for the sent grid, 11 for the
        ' received grid.
        Queue("09125550021", 0) : Queue("09125550022", 1) : Queue("09125550023", 11)
        Try
            Dim main As frmSMSCartable = OpenMainWindow()
            Assert.Contains("09125550021", Numbers(main.DataGridViewDraft))
            Assert.Contains("09125550022", Numbers(main.DataGridViewSend))
            Assert.Contains("09125550023", Numbers(main.DataGridViewRecive))
            Assert.DoesNotContain("09125550022", Numbers(main.DataGridViewDraft))
            Assert.DoesNotContain("09125550023", Numbers(main.DataGridViewSend))
            Assert.DoesNotContain("09125550021", Numbers(main.DataGridViewRecive))
            ' The folders hang two levels under the root; the picks below use indexes 0
            ' (received), 1 (sent) and 3 (draft), and index 2 is not checked.
            Dim folders As TreeNodeCollection = main.TreeView2.Nodes(0).Nodes(0).Nodes
            For Each pick In {(0, main.DataGridViewRecive), (1, main.DataGridViewSend), (3, main.DataGridViewDraft)}
                main.TreeView2.SelectedNode = folders(pick.Item1)
                Application.DoEvents()
                For Each grid In {main.DataGridViewDraft, main.DataGridViewSend, main.DataGridViewRecive}
                    ' Exactly one grid is visible per pick: the one paired with the selected
                    ' folder.
                    Assert.Equal(grid Is pick.Item2, grid.Visible)
                Next
            Next
        Finally
            Clean()
        End Try
    End Sub

    <Fact>
    Public Sub NewMessageQueuesANormalisedNumberAndRefusesShortOnes()
        Clean()
        ' Deleting first keeps the insert below from adding a second (1,0) row when an earlier run
        ' left one.
        clsDATA.ExecuteSQL("DELETE tbl_BaseConfig WHERE BC_Group = 1 AND BC_Row = 0")
        ' Base config (1,0) off (a missing row asks): user "2", who lacks form 148, queues.
        clsDATA.ExecuteSQL("INSERT INTO tbl_BaseConfig (BC_Group, BC_Row, BC_Check, BC_Desc, BC_Code) VALUES (1, 0, 0, N'', 0)")
        Try
            PUBUser.UserID = "2"
            Dim dialog As New frmSmsValue
            dialog.Show()
            ' Ten digits with no leading zero; the row is found below as "09121550031"-style
            ' "09125550031", so the dialog prefixes the 0.
            dialog.NumbersTextBox.Text = "9125550031"
            dialog.SmsTextTextBox.Text = "سلام"
            dialog.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, dialog.DialogResult)
            Assert.Equal(0, Status("09125550031").Rows(0)("SMS_Status"))

            dialog = New frmSmsValue
            dialog.Show()
            ' Five digits are refused: no row with this text is written at all, and the dialog's
            ' result is not checked.
            dialog.NumbersTextBox.Text = "12345"
            dialog.SmsTextTextBox.Text = "کوتاه"
            dialog.OK_Button.PerformClick()
            Assert.Equal(0, StandIns.Sql("SELECT count(*) FROM tbl_SMS WHERE SMS_DESC = N'کوتاه'").Rows(0)(0))

            ' Base config (1,0) asks for form 148: user "1" has it.
            clsDATA.ExecuteSQL("UPDATE tbl_BaseConfig SET BC_Check = 1 WHERE BC_Group = 1 AND BC_Row = 0")
            ' With the check on, user "2" would be refused, so the last send switches to user "1".
            Assert.False(ClsGenrals.CheckUserAccessFrom("2", 148))
            PUBUser.UserID = "1"
            dialog = New frmSmsValue
            dialog.Show()
            ' The +98 prefix is replaced by 0: "+989125550032" is stored as "09125550032".
            dialog.NumbersTextBox.Text = "+989125550032"
            dialog.SmsTextTextBox.Text = "سلام"
            dialog.OK_Button.PerformClick()
            Assert.Equal("سلام", Status("09125550032").Rows(0)("SMS_DESC"))
        Finally
            ' Removing the row leaves later tests with a missing (1,0) row rather than this test's
            ' setting.
            clsDATA.ExecuteSQL("DELETE tbl_BaseConfig WHERE BC_Group = 1 AND BC_Row = 0")
            Clean()
        End Try
    End Sub

    <Fact>
    Public Sub RemoveMarksTheCurrentDraftRemoved()
        Clean()
        Queue("09125550041", 0) : Queue("09125550042", 0)
        Try
            Dim main As frmSMSCartable = OpenMainWindow()
            Dim grid As DataGridView = main.DataGridViewDraft
            For Each row As DataGridViewRow In grid.Rows
                ' Column2 holds the number; making a cell of that row current is what tells the
                ' remove button which draft to act on.
                If row.Cells("Column2").Value.ToString = "09125550041" Then grid.CurrentCell = row.Cells("Column1")
            Next
            main.tsbAcnRemove.PerformClick()
            ' Both status and flag become 3, the other draft keeps status 0, and the grid is
            ' re-read without the removed row.
            Assert.Equal(3, Status("09125550041").Rows(0)("SMS_Status"))
            Assert.Equal(3, Status("09125550041").Rows(0)("SMS_Flag"))
            Assert.Equal(0, Status("09125550042").Rows(0)("SMS_Status"))
            Assert.DoesNotContain("09125550041", Numbers(grid))
        Finally
            Clean()
        End Try
    End Sub

    <Fact>
    Public Sub RefreshRereadsAndTheDateFilterBoundsTheReceivedList()
        Clean()
        Try
            Dim main As frmSMSCartable = OpenMainWindow()
            ' These rows are queued after the window opened, so the received grid's table lacks
            ' them until the refresh button re-reads it.
            Queue("09125550051", 11, "1402/01/15") : Queue("09125550052", 11, "1402/03/15")
            Assert.DoesNotContain("09125550051", Numbers(main.DataGridViewRecive))
            main.tsbAcnUpdate.PerformClick()
            Assert.Contains("09125550051", Numbers(main.DataGridViewRecive))
            Assert.Contains("09125550052", Numbers(main.DataGridViewRecive))

            main.CheckBoxDate.Checked = True
            ' Dates are typed without slashes; 14020101 to 14020231 takes in 1402/01/15 but not
            ' 1402/03/15.
            main.fromDateTextBox.Text = "14020101"
            main.toDateTextBox.Text = "14020231"
            main.btnFilter.PerformClick()
            Assert.Contains("09125550051", Numbers(main.DataGridViewRecive))
            Assert.DoesNotContain("09125550052", Numbers(main.DataGridViewRecive))

            ' Unchecking the date box and filtering again lifts the bound, bringing the later row
            ' back.
            main.CheckBoxDate.Checked = False
            main.btnFilter.PerformClick()
            Assert.Contains("09125550052", Numbers(main.DataGridViewRecive))
        Finally
            Clean()
        End Try
    End Sub

    <Fact>
    Public Sub ImportReadsSmsNoAndSmsDescOfSheet1()
        ' A GUID file name keeps a leftover workbook from an earlier run from being read.
        Dim book As String = Path.Combine(Path.GetTempPath(), "import-" & Guid.NewGuid.ToString("N") & ".xlsx")
        Try
            Dim workbook As New XSSFWorkbook
            Dim sheet = workbook.CreateSheet("Sheet1")
            Dim header = sheet.CreateRow(0)
            ' The NAME column is written but not asked for; the import picks its two columns by
            ' header name, in any position.
            header.CreateCell(0).SetCellValue("NAME")
            header.CreateCell(1).SetCellValue("SMS_DESC")
            header.CreateCell(2).SetCellValue("SMS_NO")
            Dim first = sheet.CreateRow(1)
            first.CreateCell(1).SetCellValue("اول")
            ' A numeric cell comes back as text without decimals or a leading zero ("9125550061"),
            ' while the text cell below keeps its zero.
            first.CreateCell(2).SetCellValue(9125550061.0)
            Dim second = sheet.CreateRow(2)
            second.CreateCell(1).SetCellValue("دوم")
            second.CreateCell(2).SetCellValue("09125550062")
            Using fs As New FileStream(book, FileMode.Create)
                workbook.Write(fs)
            End Using

            ' The import's own arguments (frmSMSCartable.ReciveDataFromExcelToolStripMenuItem_Click).
            Dim dt As DataTable = New clsExcel().ExcelToDataTable(book, "Sheet1", " [SMS_NO] , [SMS_DESC] ")
            ' The header row is not counted, leaving the two data rows.
            Assert.Equal(2, dt.Rows.Count)
            Assert.Equal("9125550061", dt.Rows(0)("SMS_NO"))
            Assert.Equal("اول", dt.Rows(0)("SMS_DESC"))
            Assert.Equal("09125550062", dt.Rows(1)("SMS_NO"))
            ' A sheet name that is not in the workbook gives Nothing instead of an exception.
            Assert.Null(New clsExcel().ExcelToDataTable(book, "Sheet2", " [SMS_NO] , [SMS_DESC] "))
        Finally
            File.Delete(book)
        End Try
    End Sub

    <Fact>
    Public Sub ExportIsRefusedByTheDongleCheckBeforeAnyFile()
        ' The start's dongle server (Connect.ows); with no dongle answering, the export ends the program
        ' before its SaveFileDialog, so no workbook is written.
        Dim dongle As String = New clsIniFile(Global.SMS_SERVICE.My.MyProject.Application.Info.DirectoryPath & "\Connect.ows").GetString("Settings", "DongleServer", "(none)")
        ' Only the check is called, since running the export itself would end the test process.
        Assert.Equal("", ClsPublic.CheckLock(dongle))
    End Sub

    <Fact>
    Public Sub SettingsReadAndWriteEachLineAndTheStatusTexts()
        WithConfig(New Dictionary(Of String, String) From {
                {"UserName", "sa"}, {"PasswordName", "sa"}, {"serverName", "127.0.0.1,14330"}, {"dbName", "SMS"},
                {"SmsUser", "3000"}, {"SmsDevice", "1"}, {"SenderType", "26"}, {"TurnOn", "0"}},
            Sub()
                Dim dialog As New frmSmsDbConfig
                dialog.Show()
                Assert.Equal("127.0.0.1,14330", dialog.ServerTextBox.Text)
                ' The stored SenderType 26 becomes SelectedIndex 26, so the index equals the
                ' provider number.
                Assert.Equal(26, dialog.SenderTypeComboBox.SelectedIndex)
                ' TurnOn "0" is shown by RadioButton2.
                Assert.True(dialog.RadioButton2.Checked)
                ' Test Connection opens the connection FillData built from the file.
                Dim connection As New SqlClient.SqlConnection(CStr(GetType(frmSmsDbConfig).GetField("strSQL", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(dialog)))
                connection.Open()
                Assert.Equal(ConnectionState.Open, connection.State)
                connection.Close()

                ' Line three (section SMS3): picking it loads that line, OK writes it and the provider's texts.
                dialog.CheckBoxIndexDevice.Checked = True
                ' Index 2 is line three; the file WithConfig wrote has no SMS3 section, so the box
                ' shows DecryptData's error text.
                dialog.IndexDeviceComboBox.SelectedIndex = 2
                Assert.Equal("Error Decrypt Data .", dialog.SmsUserTextBox.Text)
                dialog.SmsUserTextBox.Text = "1000"
                dialog.UserNameTextBox.Text = "user"
                dialog.SenderTypeComboBox.SelectedIndex = 1
                dialog.StatusIndexComboBox.SelectedIndex = 1
                dialog.OK_Button.PerformClick()
                Assert.Equal(DialogResult.OK, dialog.DialogResult)

                ' A fresh reader, created after OK, sees what the dialog wrote.
                Dim ini As New clsIniFile(ConfigFile)
                Assert.Equal("1000", DecryptData(ini.GetString("SMS3", "SmsUser", "")))
                Assert.Equal("1", DecryptData(ini.GetString("SMS3", "SenderType", "")))
                Assert.Equal("1", DecryptData(ini.GetString("SMS3", "StatusIndex", "")))
                ' IndexDevice is written plain, while the other SMS3 values are encrypted.
                Assert.Equal("1", ini.GetString("SMS3", "IndexDevice", ""))
                ' Writing line three leaves the SMS section untouched.
                Assert.Equal("3000", DecryptData(ini.GetString("SMS", "SmsUser", "")))
                ' OK also rewrites group 235 of tbl_Base with the chosen provider's status texts:
                ' 16 rows, the third of which is checked.
                Dim texts As DataTable = StandIns.Sql("SELECT BA_ID, BA_DESC FROM tbl_Base WHERE BA_Group = 235 ORDER BY BA_ID")
                Assert.Equal(16, texts.Rows.Count)
                Assert.Equal("دریافت شد", texts.Rows(2)("BA_DESC"))
            End Sub)
    End Sub

    <Fact>
    Public Sub TurnOnStartsTheServiceAtLoadAndPauseStopsIt()
        Clean()
        StandIns.Store("op=reset")
        Queue("09125550091", 0)
        Dim main As frmSMSCartable = Nothing
        Try
            WithConfig(New Dictionary(Of String, String) From {
                    {"UserName", "user"}, {"PasswordName", "pass"}, {"SmsUser", "30001234"}, {"dbName", ""},
                    {"SmsDevice", "1"}, {"SenderType", "26"}, {"TurnOn", "1"}},
                Sub()
                    main = OpenMainWindow()
                    ' With TurnOn "1", load starts the service: send is disabled, the timer runs,
                    ' and the queued draft is already sent (status 1).
                    Assert.False(main.btnSend.Enabled)
                    Assert.True(main.Timer1.Enabled)
                    Assert.Equal(1, Status("09125550091").Rows(0)("SMS_Status"))

                    ' Pause stops the timer and enables send; pressing send restarts the timer and
                    ' sends the row queued in between.
                    main.btnPause.PerformClick()
                    Assert.False(main.Timer1.Enabled)
                    Assert.True(main.btnSend.Enabled)
                    Queue("09125550092", 0)
                    main.btnSend.PerformClick()
                    Assert.True(main.Timer1.Enabled)
                    Assert.Equal(1, Status("09125550092").Rows(0)("SMS_Status"))
                End Sub)
        Finally
            ' A running service would go on sending other tests' rows from its timer.
            If main IsNot Nothing Then main.btnPause.PerformClick()
            Clean()
        End Try
    End Sub
End Class
