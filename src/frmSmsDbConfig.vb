' A Windows Forms dialog that edits SQL Server login details and GSM/SMS sender settings for one
' of several device slots and stores them encrypted. If gsmconfig.dll exists beside the
' executable, the settings go into that file through clsIniFile; otherwise they go into the
' registry under HKEY_LOCAL_MACHINE\SOFTWARE. On load the dialog fills its lists and then FillData
' reads the stored slot. Changing the slot calls FillData again, and OK writes the slot back, then
' calls a clsSMS save routine chosen by sender type. OK and FillData repeat the same slot-suffix
' and storage-choice rules, so any change to one must be made to the other or reads and writes
' will hit different sections.
Imports System.Data.SqlClient

Public Class frmSmsDbConfig
    ''' <summary>
    ''' Connection string built from the four login text boxes by OK, FillData and the test button;
    ''' the only reader in this class is btnTestConnection_Click, which rebuilds it before use.
    ''' </summary>
    Dim strSQL As String = ""
    ''' <summary>
    ''' Persists every field for the current slot, then runs the clsSMS routine tied to the chosen
    ''' sender type and closes with DialogResult.OK.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim strIndexDevice As String = ""
        ' Slot suffix: empty for the first slot or when slots are off, else the 1-based slot
        ' number; selecting index 2 gives "3", so the section is "SMS3", while index 0 uses plain
        ' "SMS" and no "SMS1" is ever produced.
        If CheckBoxIndexDevice.Checked = True And IndexDeviceComboBox.SelectedIndex > 0 Then
            strIndexDevice = (IndexDeviceComboBox.SelectedIndex + 1).ToString()
        End If
        ' The storage choice depends only on whether this file exists, so FillData makes the same
        ' check and reads from the same place.
        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\gsmconfig.dll") Then
            Dim myIniFile As clsIniFile
            ' Each value except TurnOn and IndexDevice passes through EncryptData, and FillData
            ' reverses this with DecryptData for the same keys.
            myIniFile = New clsIniFile(My.Application.Info.DirectoryPath & "\gsmconfig.dll")
            '=============================================
            myIniFile.WriteString("SMS" & strIndexDevice, "UserName", EncryptData(UserNameTextBox.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "PasswordName", EncryptData(PasswordTextBox.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "dbName", EncryptData(DatabaseTextBox.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "serverName", EncryptData(ServerTextBox.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "SmsUser", EncryptData(SmsUserTextBox.Text))
            ' SmsDevice stores 0 for RadioButton1 and 1 otherwise; FillData selects RadioButton1
            ' only when the decoded value is 0.
            If RadioButton1.Checked = True Then
                myIniFile.WriteString("SMS" & strIndexDevice, "SmsDevice", EncryptData(CStr(0)))
            Else
                myIniFile.WriteString("SMS" & strIndexDevice, "SmsDevice", EncryptData(CStr(1)))
            End If
            ' SenderType is saved as the combo's position, not its text, so FillData restores it
            ' by index and the dispatch below tests the same numbers; reordering the combo items
            ' would remap every stored slot.
            myIniFile.WriteString("SMS" & strIndexDevice, "SenderType", EncryptData(CStr(SenderTypeComboBox.SelectedIndex)))
            '=============================================
            strSQL = "Data Source=" & ServerTextBox.Text & ";Initial Catalog=" & DatabaseTextBox.Text & ";Persist Security Info=False;User ID=" & UserNameTextBox.Text & ";Password=" & PasswordTextBox.Text & ""
            myIniFile.WriteString("SMS" & strIndexDevice, "Speed", EncryptData(cboBaudRate.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "Time", EncryptData(cboTimeout.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "Device", EncryptData(comboDevice.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "Storage", EncryptData(StorageComboBox.Text))
            myIniFile.WriteString("SMS" & strIndexDevice, "StatusIndex", EncryptData(CStr(StatusIndexComboBox.SelectedIndex)))
            ' TurnOn and IndexDevice are stored as plain "1" or "0" and FillData reads them with
            ' Val and no DecryptData, so encrypting them here would make them always load as
            ' unchecked.
            myIniFile.WriteString("SMS" & strIndexDevice, "TurnOn", CStr(IIf(IsTurnOnCheckBox.Checked = True, 1, 0)))
            myIniFile.WriteString("SMS" & strIndexDevice, "IndexDevice", CStr(IIf(CheckBoxIndexDevice.Checked = True, 1, 0)))
            '=============================================
        Else

            '=============================================
            strSQL = "Data Source=" & ServerTextBox.Text & ";Initial Catalog=" & DatabaseTextBox.Text & ";Persist Security Info=False;User ID=" & UserNameTextBox.Text & ";Password=" & PasswordTextBox.Text & ""
            'baraye ersal pyamk az kargozar baraye inke moadem taghir nakonad
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & strIndexDevice, "5.0", EncryptData(strSQL))
            '=============================================
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\UserName", "5.0", EncryptData(UserNameTextBox.Text))
            ' The encrypted full connection string sits in the key named SMS plus suffix, while
            ' each field gets its own subkey SMS\suffix\FieldName with the value named "5.0";
            ' FillData reads the same subkeys.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\serverName", "5.0", EncryptData(ServerTextBox.Text))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\PasswordName", "5.0", EncryptData(PasswordTextBox.Text))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\dbName", "5.0", EncryptData(DatabaseTextBox.Text))

            If RadioButton1.Checked = True Then
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\SmsDevice", "5.0", EncryptData(CStr(0)))
            Else
                My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\SmsDevice", "5.0", EncryptData(CStr(1)))
            End If
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\SenderType", "5.0", EncryptData(CStr(SenderTypeComboBox.SelectedIndex)))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\SmsUser", "5.0", EncryptData(SmsUserTextBox.Text))
            '=============================================
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Speed", "5.0", EncryptData(cboBaudRate.Text))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Device", "5.0", EncryptData(comboDevice.Text))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Time", "5.0", EncryptData(cboTimeout.Text))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Storage", "5.0", EncryptData(StorageComboBox.Text))
            ' TurnOn and IndexDevice go in unencrypted as the integers 1 or 0, matching FillData's
            ' comparison of Val against 1.
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\TurnOn", "5.0", IIf(IsTurnOnCheckBox.Checked = True, 1, 0))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\StatusIndex", "5.0", EncryptData(CStr(StatusIndexComboBox.SelectedIndex)))
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\IndexDevice", "5.0", IIf(CheckBoxIndexDevice.Checked = True, 1, 0))

            'Baraye Ersale Payam 1000
            SqlConnectionString = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & strIndexDevice, "5.0", "")))
        End If
        ' In the registry branch SqlConnectionString was just refreshed from the saved, decrypted
        ' connection string before this point; the INI branch leaves it unchanged.
        Dim cSMS As New clsSMS
        ' Only sender types 1, 3, 7, 9, 12, 14, 16, 22, 23, 24, 25 and 26 have a save routine; any
        ' other index saves settings and closes without calling clsSMS, and at most one of these
        ' tests can match.
        If SenderTypeComboBox.SelectedIndex = 3 Then
            cSMS.Save3000ResultInBase()
        End If
        If SenderTypeComboBox.SelectedIndex = 1 Then
            cSMS.Save1000ResultInBase()
        End If
        If SenderTypeComboBox.SelectedIndex = 7 Then
            cSMS.Save1000ResultInBaseIranPayamak()
        End If

        If SenderTypeComboBox.SelectedIndex = 9 Then
            cSMS.Save3000ResultInBaseAhra()
        End If
        If SenderTypeComboBox.SelectedIndex = 12 Then
            cSMS.Save3000ResultInBaseMelli()
        End If
        If SenderTypeComboBox.SelectedIndex = 14 Then
            cSMS.SaveResultInBasePara()
        End If
        If SenderTypeComboBox.SelectedIndex = 16 Then
            'Baraye Ersale Payam 16-Toba SMS
            cSMS.SaveResultInBaseToba()
        End If
        '########################################################
        If SenderTypeComboBox.SelectedIndex = 22 Then
            'Baraye Ersale Payam 22-Atieh Dadeh Pardaz
            cSMS.SaveResultInBaseADP()
        End If
        '########################################################
        '########################################################
        If SenderTypeComboBox.SelectedIndex = 23 Then
            'Baraye Ersale Payam 23-0098-SMS
            cSMS.SaveResultInBase0098()
        End If
        If SenderTypeComboBox.SelectedIndex = 24 Then
            'Baraye Ersale Payam 24-Radcom
            cSMS.SaveResultInBaseRadcom()
        End If
        If SenderTypeComboBox.SelectedIndex = 25 Then
            'Baraye Ersale Payam 25-Rahyab Account
            cSMS.SaveResultInBaseRahyabAccount()
        End If
        If SenderTypeComboBox.SelectedIndex = 26 Then
            'Baraye Ersale Payam 26-Armaghan
            cSMS.SaveResultInBaseArmaghanAccount()
        End If
        '########################################################
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything, so edits made since load, or since the last slot change,
    ''' are dropped.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub TableLayoutPanel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles TableLayoutPanel1.Paint

    End Sub

    ''' <summary>
    ''' Shows whether the login fields as currently typed can open a SQL Server connection, without
    ''' saving them.
    ''' </summary>
    Private Sub btnTestConnection_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTestConnection.Click
        ' strSQL is rebuilt here from the current text boxes, so the values shown are the ones
        ' tested.
        strSQL = "Data Source=" & ServerTextBox.Text & ";Initial Catalog=" & DatabaseTextBox.Text & ";Persist Security Info=False;User ID=" & UserNameTextBox.Text & ";Password=" & PasswordTextBox.Text & ""
        Dim objConnection As New SqlConnection(strSQL)
        Try
            ' Open either succeeds or throws; a server, login or database failure arrives as
            ' SqlException and its message is shown.
            objConnection.Open()
            If objConnection.State = ConnectionState.Open Then
                MsgBox("ارتباط با پایگاه داده برقرار می باشد", MsgBoxStyle.Information, "")
            Else
                MsgBox("ارتباط فعال نمی باشد لطفا کنترل نمائید.", MsgBoxStyle.Critical, "")
            End If
            objConnection.Close()
        Catch ex As SqlException
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills the choice lists, then loads stored values; FillData runs last so that stored Text
    ''' values and the IndexDevice flag are applied over the list defaults.
    ''' </summary>
    Private Sub frmSmsDbConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' With this in effect, a statement that raises, such as setting a SelectedIndex outside a
        ' list's range, is skipped and loading continues.
        On Error Resume Next
        ' Starting at slot 0 means the first FillData reads the base "SMS" section; this
        ' assignment may raise SelectedIndexChanged and so run FillData(True) before the lists
        ' below exist.
        IndexDeviceComboBox.SelectedIndex = 0
        '===================================
        cboTimeout.Items.Add("150")
        cboTimeout.Items.Add("300")
        cboTimeout.Items.Add("600")
        '===================================
        cboTimeout.Items.Add("900")
        cboTimeout.Items.Add("1200")
        cboTimeout.Items.Add("1500")
        cboTimeout.Items.Add("1800")
        cboTimeout.Items.Add("2000")

        ' The whole item text, for example "3 - COM3", is what OK saves under Device, and FillData
        ' puts it back through Text, so item wording must stay stable to match saved values.
        comboDevice.Items.Add("1-COM1")
        comboDevice.Items.Add("2 - COM2")
        comboDevice.Items.Add("3 - COM3")
        comboDevice.Items.Add("4 - COM4")
        comboDevice.Items.Add("5 - COM5")
        comboDevice.Items.Add("6 - COM6")
        comboDevice.Items.Add("7 - COM7")
        comboDevice.Items.Add("8 - COM8")
        comboDevice.Items.Add("9 - COM9")
        comboDevice.Items.Add("10 - COM10")
        comboDevice.Items.Add("11 - COM11")
        comboDevice.Items.Add("12 - COM12")
        comboDevice.Items.Add("13 - COM13")
        comboDevice.Items.Add("14 - COM14")
        comboDevice.Items.Add("15 - COM15")
        comboDevice.SelectedIndex = 0

        ' "Default" is saved as that literal text under Speed, like any numeric rate.
        cboBaudRate.Items.Add("Default")
        cboBaudRate.Items.Add("1200")
        cboBaudRate.Items.Add("2400")
        cboBaudRate.Items.Add("9600")
        cboBaudRate.Items.Add("19200")
        cboBaudRate.Items.Add("38400")
        cboBaudRate.Items.Add("57600")
        cboBaudRate.Items.Add("115200")
        '===================================
        FillData(False)
    End Sub
    ''' <summary>
    ''' Loads the current slot into the controls from the same store and keys that OK writes;
    ''' isChangeValue is True when called because the slot changed, and then the IndexDevice
    ''' checkbox is left as the user set it.
    ''' </summary>
    Private Sub FillData(Optional ByVal isChangeValue As Boolean = False)

        Dim strIndexDevice As String = ""
        ' Same suffix rule as OK; with slots switched off, every read comes from the base section
        ' whatever slot is shown.
        If CheckBoxIndexDevice.Checked = True And IndexDeviceComboBox.SelectedIndex > 0 Then
            strIndexDevice = (IndexDeviceComboBox.SelectedIndex + 1).ToString()
        End If

        If My.Computer.FileSystem.FileExists(My.Application.Info.DirectoryPath + "\gsmconfig.dll") Then
            Dim myIniFile As clsIniFile
            myIniFile = New clsIniFile(My.Application.Info.DirectoryPath & "\gsmconfig.dll")
            '=============================================
            UserNameTextBox.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "UserName", "(none)"))
            PasswordTextBox.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "PasswordName", "(none)"))
            DatabaseTextBox.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "dbName", "(none)"))
            ServerTextBox.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "serverName", "(none)"))
            SmsUserTextBox.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "SmsUser", "(none)"))
            ' Rebuilt after the text boxes are loaded, so the connection string matches the loaded
            ' login fields.
            strSQL = "Data Source=" & ServerTextBox.Text & ";Initial Catalog=" & DatabaseTextBox.Text & ";Persist Security Info=False;User ID=" & UserNameTextBox.Text & ";Password=" & PasswordTextBox.Text & ""
            If Val(DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "SmsDevice", ""))) = CDbl(0) Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If
            ' The key is read as "senderType" while OK writes "SenderType"; the decoded number is
            ' used directly as the combo position.
            SenderTypeComboBox.SelectedIndex = CInt(Val(DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "senderType", CStr(0)))))
            cboBaudRate.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "Speed", "(none)"))
            cboTimeout.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "Time", "(none)"))
            comboDevice.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "Device", "(none)"))
            StorageComboBox.Text = DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "Storage", "(none)"))
            StatusIndexComboBox.SelectedIndex = CInt(Val(DecryptData(myIniFile.GetString("SMS" & strIndexDevice, "StatusIndex", "(none)"))))
            ' Read without DecryptData because OK writes TurnOn as plain 1 or 0.
            If Val(myIniFile.GetString("SMS" & strIndexDevice, "TurnOn", "(none)")) = 1 Then
                IsTurnOnCheckBox.Checked = True
            Else
                IsTurnOnCheckBox.Checked = False
            End If
            ' Reloading IndexDevice during a slot change could untick the box from the new slot's
            ' stored flag, which would disable the slot combo and send the next save to the base
            ' section, so it is only read on first load.
            If isChangeValue = False Then
                If Val(myIniFile.GetString("SMS" & strIndexDevice, "IndexDevice", "(none)")) = 1 Then
                    CheckBoxIndexDevice.Checked = True
                Else
                    CheckBoxIndexDevice.Checked = False
                End If
            End If

        Else

            '=============================================
            If Val(DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\smsDevice", "5.0", 0)))) = CDbl(0) Then
                RadioButton1.Checked = True
            Else
                RadioButton2.Checked = True
            End If

            UserNameTextBox.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\UserName", "5.0", "")))
            PasswordTextBox.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\PasswordName", "5.0", "")))
            DatabaseTextBox.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\dbName", "5.0", "")))
            ServerTextBox.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\serverName", "5.0", "")))
            SmsUserTextBox.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\SmsUser", "5.0", "")))

            strSQL = "Data Source=" & ServerTextBox.Text & ";Initial Catalog=" & DatabaseTextBox.Text & ";Persist Security Info=False;User ID=" & UserNameTextBox.Text & ";Password=" & PasswordTextBox.Text & ""

            cboBaudRate.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Speed", "5.0", "")))
            cboTimeout.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Time", "5.0", "")))
            comboDevice.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Device", "5.0", "")))
            StorageComboBox.Text = DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\Storage", "5.0", "")))
            StatusIndexComboBox.SelectedIndex = CInt(Val(DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\StatusIndex", "5.0", "")))))
            ' Unlike the INI branch this uses CInt rather than Val on the decoded text, with 0 as
            ' the lookup default.
            SenderTypeComboBox.SelectedIndex = CInt(DecryptData(CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\SenderType", "5.0", 0))))
            ' TurnOn is stored as a plain integer, so Val on the raw registry value is compared
            ' with 1 without decoding.
            If Val(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\TurnOn", "5.0", 0)) = CDbl(1) Then
                IsTurnOnCheckBox.Checked = True
            Else
                IsTurnOnCheckBox.Checked = False
            End If
            If isChangeValue = False Then
                If Val(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\GarveNix\Products\SMS" & "\" & strIndexDevice & "\IndexDevice", "5.0", 0)) = CDbl(1) Then
                    CheckBoxIndexDevice.Checked = True
                Else
                    CheckBoxIndexDevice.Checked = False
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only toggles whether a slot and status index can be chosen; it does not reload, but the next
    ''' OK uses a suffix only while this is checked and the slot index is above 0.
    ''' </summary>
    Private Sub CheckBoxIndexDevice_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBoxIndexDevice.CheckedChanged
        IndexDeviceComboBox.Enabled = CheckBoxIndexDevice.Checked
        StatusIndexComboBox.Enabled = CheckBoxIndexDevice.Checked
    End Sub

    ''' <summary>
    ''' Switching slots reloads every field from the new slot and replaces any unsaved edits;
    ''' passing True keeps the user's IndexDevice checkbox state.
    ''' </summary>
    Private Sub IndexDeviceComboBox_SelectedIndexChanged(sender As Object, e As EventArgs) Handles IndexDeviceComboBox.SelectedIndexChanged
        FillData(True)
    End Sub

    Private Sub btnTestSms_Click(sender As Object, e As EventArgs) Handles btnTestSms.Click

    End Sub

End Class
