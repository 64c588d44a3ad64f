<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSmsDbConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSmsDbConfig))
    Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
    Me.OK_Button = New System.Windows.Forms.Button()
    Me.Cancel_Button = New System.Windows.Forms.Button()
    Me.PictureBox1 = New System.Windows.Forms.PictureBox()
    Me.TabControl1 = New System.Windows.Forms.TabControl()
    Me.TabPage2 = New System.Windows.Forms.TabPage()
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.SenderTypeComboBox = New System.Windows.Forms.ComboBox()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.SmsUserTextBox = New System.Windows.Forms.TextBox()
    Me.btnTestConnection = New System.Windows.Forms.Button()
    Me.btnWriteRegKeys = New System.Windows.Forms.Button()
    Me.Label7 = New System.Windows.Forms.Label()
    Me.Label8 = New System.Windows.Forms.Label()
    Me.Label10 = New System.Windows.Forms.Label()
    Me.Label11 = New System.Windows.Forms.Label()
    Me.DatabaseTextBox = New System.Windows.Forms.TextBox()
    Me.PasswordTextBox = New System.Windows.Forms.TextBox()
    Me.UserNameTextBox = New System.Windows.Forms.TextBox()
    Me.ServerTextBox = New System.Windows.Forms.TextBox()
    Me.TabPage1 = New System.Windows.Forms.TabPage()
    Me.Frame1 = New System.Windows.Forms.GroupBox()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.StatusIndexComboBox = New System.Windows.Forms.ComboBox()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.IndexDeviceComboBox = New System.Windows.Forms.ComboBox()
    Me.CheckBoxIndexDevice = New System.Windows.Forms.CheckBox()
    Me.StorageComboBox = New System.Windows.Forms.ComboBox()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.lblTimeout = New System.Windows.Forms.Label()
    Me.cboTimeout = New System.Windows.Forms.ComboBox()
    Me.btnTestSms = New System.Windows.Forms.Button()
    Me.cboBaudRate = New System.Windows.Forms.ComboBox()
    Me.comboDevice = New System.Windows.Forms.ComboBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.TabPage3 = New System.Windows.Forms.TabPage()
    Me.CheckBox1 = New System.Windows.Forms.CheckBox()
    Me.RadioButton2 = New System.Windows.Forms.RadioButton()
    Me.RadioButton1 = New System.Windows.Forms.RadioButton()
    Me.IsTurnOnCheckBox = New System.Windows.Forms.CheckBox()
    Me.TableLayoutPanel1.SuspendLayout()
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.TabControl1.SuspendLayout()
    Me.TabPage2.SuspendLayout()
    Me.GroupBox1.SuspendLayout()
    Me.TabPage1.SuspendLayout()
    Me.Frame1.SuspendLayout()
    Me.TabPage3.SuspendLayout()
    Me.SuspendLayout()
    '
    'TableLayoutPanel1
    '
    Me.TableLayoutPanel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.TableLayoutPanel1.ColumnCount = 2
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 62.01117!))
    Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 37.98883!))
    Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
    Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
    Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 381)
    Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
    Me.TableLayoutPanel1.RowCount = 1
    Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
    Me.TableLayoutPanel1.Size = New System.Drawing.Size(179, 29)
    Me.TableLayoutPanel1.TabIndex = 0
    '
    'OK_Button
    '
    Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.OK_Button.Image = Global.SMS_SERVICE.My.Resources.Resources.saveHS
    Me.OK_Button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.OK_Button.Location = New System.Drawing.Point(72, 3)
    Me.OK_Button.Name = "OK_Button"
    Me.OK_Button.Size = New System.Drawing.Size(104, 23)
    Me.OK_Button.TabIndex = 0
    Me.OK_Button.Text = "تایید"
    '
    'Cancel_Button
    '
    Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
    Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Cancel_Button.Location = New System.Drawing.Point(4, 3)
    Me.Cancel_Button.Name = "Cancel_Button"
    Me.Cancel_Button.Size = New System.Drawing.Size(62, 23)
    Me.Cancel_Button.TabIndex = 1
    Me.Cancel_Button.Text = "انصراف"
    '
    'PictureBox1
    '
    Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
    Me.PictureBox1.Image = Global.SMS_SERVICE.My.Resources.Resources.head
    Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
    Me.PictureBox1.Name = "PictureBox1"
    Me.PictureBox1.Size = New System.Drawing.Size(493, 50)
    Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
    Me.PictureBox1.TabIndex = 1
    Me.PictureBox1.TabStop = False
    '
    'TabControl1
    '
    Me.TabControl1.Controls.Add(Me.TabPage2)
    Me.TabControl1.Controls.Add(Me.TabPage1)
    Me.TabControl1.Controls.Add(Me.TabPage3)
    Me.TabControl1.Location = New System.Drawing.Point(12, 101)
    Me.TabControl1.Name = "TabControl1"
    Me.TabControl1.RightToLeftLayout = True
    Me.TabControl1.SelectedIndex = 0
    Me.TabControl1.Size = New System.Drawing.Size(469, 258)
    Me.TabControl1.TabIndex = 2
    '
    'TabPage2
    '
    Me.TabPage2.Controls.Add(Me.GroupBox1)
    Me.TabPage2.Location = New System.Drawing.Point(4, 22)
    Me.TabPage2.Name = "TabPage2"
    Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage2.Size = New System.Drawing.Size(461, 232)
    Me.TabPage2.TabIndex = 1
    Me.TabPage2.Text = "    پایگاه داده    "
    Me.TabPage2.UseVisualStyleBackColor = True
    '
    'GroupBox1
    '
    Me.GroupBox1.BackColor = System.Drawing.SystemColors.Control
    Me.GroupBox1.Controls.Add(Me.Label3)
    Me.GroupBox1.Controls.Add(Me.SenderTypeComboBox)
    Me.GroupBox1.Controls.Add(Me.Label2)
    Me.GroupBox1.Controls.Add(Me.SmsUserTextBox)
    Me.GroupBox1.Controls.Add(Me.btnTestConnection)
    Me.GroupBox1.Controls.Add(Me.btnWriteRegKeys)
    Me.GroupBox1.Controls.Add(Me.Label7)
    Me.GroupBox1.Controls.Add(Me.Label8)
    Me.GroupBox1.Controls.Add(Me.Label10)
    Me.GroupBox1.Controls.Add(Me.Label11)
    Me.GroupBox1.Controls.Add(Me.DatabaseTextBox)
    Me.GroupBox1.Controls.Add(Me.PasswordTextBox)
    Me.GroupBox1.Controls.Add(Me.UserNameTextBox)
    Me.GroupBox1.Controls.Add(Me.ServerTextBox)
    Me.GroupBox1.Location = New System.Drawing.Point(7, 6)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.GroupBox1.Size = New System.Drawing.Size(448, 220)
    Me.GroupBox1.TabIndex = 25
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "تنظیمات پایگاه داده"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(51, 158)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(75, 13)
    Me.Label3.TabIndex = 37
    Me.Label3.Text = "Sender Type :"
    '
    'SenderTypeComboBox
    '
    Me.SenderTypeComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.SenderTypeComboBox.FormattingEnabled = True
    Me.SenderTypeComboBox.Items.AddRange(New Object() {"Internal", "1000X", "2000X", "PARSA SMS (ghasedak)", "3000-MAGFA", "3000-KASRA", "Ariana_SMS", "Iran-Payamak", "Negin", "Ahra", "Tell SMS", "Sorena SMS", "Melli Payamak", "Payamak Aria", "Para Payamak", "Green Land", "Toba SMS", "Mehr Afzar", "Asanak", "Kave Negar(Eniac Tech.)", "Kave Negar(Eniac Tech.)API KEY.", "Rahyab Bulk", "Payam SMS(Atieh Dadeh Pardaz)", "0098-SMS", "Radcom", "Rahyab Account", "Armaghan ", "AFE(WIRE)"})
    Me.SenderTypeComboBox.Location = New System.Drawing.Point(132, 155)
    Me.SenderTypeComboBox.Name = "SenderTypeComboBox"
    Me.SenderTypeComboBox.Size = New System.Drawing.Size(283, 21)
    Me.SenderTypeComboBox.TabIndex = 36
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.Location = New System.Drawing.Point(67, 131)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(59, 13)
    Me.Label2.TabIndex = 34
    Me.Label2.Text = "SMS User :"
    '
    'SmsUserTextBox
    '
    Me.SmsUserTextBox.Location = New System.Drawing.Point(132, 128)
    Me.SmsUserTextBox.Name = "SmsUserTextBox"
    Me.SmsUserTextBox.Size = New System.Drawing.Size(283, 21)
    Me.SmsUserTextBox.TabIndex = 33
    '
    'btnTestConnection
    '
    Me.btnTestConnection.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnTestConnection.Location = New System.Drawing.Point(284, 191)
    Me.btnTestConnection.Name = "btnTestConnection"
    Me.btnTestConnection.Size = New System.Drawing.Size(131, 23)
    Me.btnTestConnection.TabIndex = 32
    Me.btnTestConnection.Text = "Test Connection ..."
    Me.btnTestConnection.UseVisualStyleBackColor = True
    '
    'btnWriteRegKeys
    '
    Me.btnWriteRegKeys.Image = CType(resources.GetObject("btnWriteRegKeys.Image"), System.Drawing.Image)
    Me.btnWriteRegKeys.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnWriteRegKeys.Location = New System.Drawing.Point(132, 191)
    Me.btnWriteRegKeys.Name = "btnWriteRegKeys"
    Me.btnWriteRegKeys.Size = New System.Drawing.Size(147, 23)
    Me.btnWriteRegKeys.TabIndex = 31
    Me.btnWriteRegKeys.Text = "Save Connection ..."
    Me.btnWriteRegKeys.UseVisualStyleBackColor = True
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(50, 28)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(76, 13)
    Me.Label7.TabIndex = 30
    Me.Label7.Text = "Server Name :"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(60, 54)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(66, 13)
    Me.Label8.TabIndex = 29
    Me.Label8.Text = "User Name :"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(66, 80)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(60, 13)
    Me.Label10.TabIndex = 28
    Me.Label10.Text = "Password :"
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(13, 104)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(113, 13)
    Me.Label11.TabIndex = 27
    Me.Label11.Text = "Database Name/No2 :"
    '
    'DatabaseTextBox
    '
    Me.DatabaseTextBox.Location = New System.Drawing.Point(132, 101)
    Me.DatabaseTextBox.Name = "DatabaseTextBox"
    Me.DatabaseTextBox.Size = New System.Drawing.Size(283, 21)
    Me.DatabaseTextBox.TabIndex = 26
    Me.DatabaseTextBox.Text = "solrifen"
    '
    'PasswordTextBox
    '
    Me.PasswordTextBox.Location = New System.Drawing.Point(132, 77)
    Me.PasswordTextBox.Name = "PasswordTextBox"
    Me.PasswordTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
    Me.PasswordTextBox.Size = New System.Drawing.Size(283, 21)
    Me.PasswordTextBox.TabIndex = 25
    '
    'UserNameTextBox
    '
    Me.UserNameTextBox.Location = New System.Drawing.Point(132, 51)
    Me.UserNameTextBox.Name = "UserNameTextBox"
    Me.UserNameTextBox.Size = New System.Drawing.Size(283, 21)
    Me.UserNameTextBox.TabIndex = 24
    Me.UserNameTextBox.Text = "sa"
    '
    'ServerTextBox
    '
    Me.ServerTextBox.Location = New System.Drawing.Point(132, 25)
    Me.ServerTextBox.Name = "ServerTextBox"
    Me.ServerTextBox.Size = New System.Drawing.Size(283, 21)
    Me.ServerTextBox.TabIndex = 23
    Me.ServerTextBox.Text = "."
    '
    'TabPage1
    '
    Me.TabPage1.Controls.Add(Me.Frame1)
    Me.TabPage1.Location = New System.Drawing.Point(4, 22)
    Me.TabPage1.Name = "TabPage1"
    Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage1.Size = New System.Drawing.Size(461, 232)
    Me.TabPage1.TabIndex = 0
    Me.TabPage1.Text = "    GSM مودم    "
    Me.TabPage1.UseVisualStyleBackColor = True
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.Label9)
    Me.Frame1.Controls.Add(Me.StatusIndexComboBox)
    Me.Frame1.Controls.Add(Me.Label6)
    Me.Frame1.Controls.Add(Me.IndexDeviceComboBox)
    Me.Frame1.Controls.Add(Me.CheckBoxIndexDevice)
    Me.Frame1.Controls.Add(Me.StorageComboBox)
    Me.Frame1.Controls.Add(Me.Label5)
    Me.Frame1.Controls.Add(Me.lblTimeout)
    Me.Frame1.Controls.Add(Me.cboTimeout)
    Me.Frame1.Controls.Add(Me.btnTestSms)
    Me.Frame1.Controls.Add(Me.cboBaudRate)
    Me.Frame1.Controls.Add(Me.comboDevice)
    Me.Frame1.Controls.Add(Me.Label4)
    Me.Frame1.Controls.Add(Me.Label1)
    Me.Frame1.Dock = System.Windows.Forms.DockStyle.Fill
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(3, 3)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Frame1.Size = New System.Drawing.Size(455, 226)
    Me.Frame1.TabIndex = 1
    Me.Frame1.TabStop = False
    Me.Frame1.Text = "تنظیمات ارسال GSM Modem/Phone "
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.BackColor = System.Drawing.SystemColors.Control
    Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label9.Location = New System.Drawing.Point(82, 177)
    Me.Label9.Name = "Label9"
    Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label9.Size = New System.Drawing.Size(73, 13)
    Me.Label9.TabIndex = 35
    Me.Label9.Text = "Status Index:"
    '
    'StatusIndexComboBox
    '
    Me.StatusIndexComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.StatusIndexComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.StatusIndexComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.StatusIndexComboBox.Enabled = False
    Me.StatusIndexComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.StatusIndexComboBox.Items.AddRange(New Object() {"Unactive", "Active"})
    Me.StatusIndexComboBox.Location = New System.Drawing.Point(159, 174)
    Me.StatusIndexComboBox.Name = "StatusIndexComboBox"
    Me.StatusIndexComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StatusIndexComboBox.Size = New System.Drawing.Size(163, 21)
    Me.StatusIndexComboBox.TabIndex = 34
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(83, 53)
    Me.Label6.Name = "Label6"
    Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label6.Size = New System.Drawing.Size(74, 13)
    Me.Label6.TabIndex = 33
    Me.Label6.Text = "Device Index:"
    '
    'IndexDeviceComboBox
    '
    Me.IndexDeviceComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.IndexDeviceComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.IndexDeviceComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.IndexDeviceComboBox.Enabled = False
    Me.IndexDeviceComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.IndexDeviceComboBox.Items.AddRange(New Object() {"ورودی یک ", "ورودی دو", "ورودی سه", "ورودی چهار", "ورودی پنج"})
    Me.IndexDeviceComboBox.Location = New System.Drawing.Point(160, 50)
    Me.IndexDeviceComboBox.Name = "IndexDeviceComboBox"
    Me.IndexDeviceComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.IndexDeviceComboBox.Size = New System.Drawing.Size(163, 21)
    Me.IndexDeviceComboBox.TabIndex = 32
    '
    'CheckBoxIndexDevice
    '
    Me.CheckBoxIndexDevice.AutoSize = True
    Me.CheckBoxIndexDevice.Location = New System.Drawing.Point(238, 20)
    Me.CheckBoxIndexDevice.Name = "CheckBoxIndexDevice"
    Me.CheckBoxIndexDevice.Size = New System.Drawing.Size(211, 17)
    Me.CheckBoxIndexDevice.TabIndex = 31
    Me.CheckBoxIndexDevice.Text = "نرم افزار به صورت چند ورودی تنظیم گردد"
    Me.CheckBoxIndexDevice.UseVisualStyleBackColor = True
    '
    'StorageComboBox
    '
    Me.StorageComboBox.BackColor = System.Drawing.SystemColors.Window
    Me.StorageComboBox.Cursor = System.Windows.Forms.Cursors.Default
    Me.StorageComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.StorageComboBox.ForeColor = System.Drawing.SystemColors.WindowText
    Me.StorageComboBox.Items.AddRange(New Object() {"SIM", "PHONE"})
    Me.StorageComboBox.Location = New System.Drawing.Point(160, 149)
    Me.StorageComboBox.Name = "StorageComboBox"
    Me.StorageComboBox.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.StorageComboBox.Size = New System.Drawing.Size(162, 21)
    Me.StorageComboBox.TabIndex = 10
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(73, 152)
    Me.Label5.Name = "Label5"
    Me.Label5.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label5.Size = New System.Drawing.Size(84, 13)
    Me.Label5.TabIndex = 9
    Me.Label5.Text = "Storage Device:"
    '
    'lblTimeout
    '
    Me.lblTimeout.AutoSize = True
    Me.lblTimeout.Location = New System.Drawing.Point(81, 103)
    Me.lblTimeout.Name = "lblTimeout"
    Me.lblTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.lblTimeout.Size = New System.Drawing.Size(73, 13)
    Me.lblTimeout.TabIndex = 7
    Me.lblTimeout.Text = "Ti&meout (ms):"
    Me.lblTimeout.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    '
    'cboTimeout
    '
    Me.cboTimeout.Location = New System.Drawing.Point(160, 100)
    Me.cboTimeout.Name = "cboTimeout"
    Me.cboTimeout.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboTimeout.Size = New System.Drawing.Size(163, 21)
    Me.cboTimeout.TabIndex = 8
    '
    'btnTestSms
    '
    Me.btnTestSms.Location = New System.Drawing.Point(159, 197)
    Me.btnTestSms.Name = "btnTestSms"
    Me.btnTestSms.Size = New System.Drawing.Size(163, 23)
    Me.btnTestSms.TabIndex = 6
    Me.btnTestSms.Text = "Test Device"
    Me.btnTestSms.UseVisualStyleBackColor = True
    '
    'cboBaudRate
    '
    Me.cboBaudRate.BackColor = System.Drawing.SystemColors.Window
    Me.cboBaudRate.Cursor = System.Windows.Forms.Cursors.Default
    Me.cboBaudRate.ForeColor = System.Drawing.SystemColors.WindowText
    Me.cboBaudRate.Location = New System.Drawing.Point(161, 125)
    Me.cboBaudRate.Name = "cboBaudRate"
    Me.cboBaudRate.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.cboBaudRate.Size = New System.Drawing.Size(162, 21)
    Me.cboBaudRate.TabIndex = 4
    '
    'comboDevice
    '
    Me.comboDevice.BackColor = System.Drawing.SystemColors.Window
    Me.comboDevice.Cursor = System.Windows.Forms.Cursors.Default
    Me.comboDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.comboDevice.ForeColor = System.Drawing.SystemColors.WindowText
    Me.comboDevice.Location = New System.Drawing.Point(160, 77)
    Me.comboDevice.Name = "comboDevice"
    Me.comboDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.comboDevice.Size = New System.Drawing.Size(163, 21)
    Me.comboDevice.TabIndex = 2
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Location = New System.Drawing.Point(81, 128)
    Me.Label4.Name = "Label4"
    Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label4.Size = New System.Drawing.Size(76, 13)
    Me.Label4.TabIndex = 3
    Me.Label4.Text = "Device &Speed:"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(108, 81)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.Label1.Size = New System.Drawing.Size(43, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "&Device:"
    '
    'TabPage3
    '
    Me.TabPage3.Controls.Add(Me.CheckBox1)
    Me.TabPage3.Location = New System.Drawing.Point(4, 22)
    Me.TabPage3.Name = "TabPage3"
    Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
    Me.TabPage3.Size = New System.Drawing.Size(461, 232)
    Me.TabPage3.TabIndex = 2
    Me.TabPage3.Text = "تنظیمات "
    Me.TabPage3.UseVisualStyleBackColor = True
    '
    'CheckBox1
    '
    Me.CheckBox1.AutoSize = True
    Me.CheckBox1.Location = New System.Drawing.Point(183, 6)
    Me.CheckBox1.Name = "CheckBox1"
    Me.CheckBox1.Size = New System.Drawing.Size(230, 17)
    Me.CheckBox1.TabIndex = 0
    Me.CheckBox1.Text = "بعد از دریافت پیام کوتاه به مشتری پاسخ دهد"
    Me.CheckBox1.UseVisualStyleBackColor = True
    '
    'RadioButton2
    '
    Me.RadioButton2.AutoSize = True
    Me.RadioButton2.Checked = True
    Me.RadioButton2.Location = New System.Drawing.Point(336, 79)
    Me.RadioButton2.Name = "RadioButton2"
    Me.RadioButton2.Size = New System.Drawing.Size(138, 17)
    Me.RadioButton2.TabIndex = 29
    Me.RadioButton2.TabStop = True
    Me.RadioButton2.Text = "ارسال از طریق پایگاه داده"
    Me.RadioButton2.UseVisualStyleBackColor = True
    '
    'RadioButton1
    '
    Me.RadioButton1.AutoSize = True
    Me.RadioButton1.Location = New System.Drawing.Point(333, 56)
    Me.RadioButton1.Name = "RadioButton1"
    Me.RadioButton1.Size = New System.Drawing.Size(141, 17)
    Me.RadioButton1.TabIndex = 28
    Me.RadioButton1.Text = "ارسال از طریق GSM مودم"
    Me.RadioButton1.UseVisualStyleBackColor = True
    '
    'IsTurnOnCheckBox
    '
    Me.IsTurnOnCheckBox.AutoSize = True
    Me.IsTurnOnCheckBox.Location = New System.Drawing.Point(185, 365)
    Me.IsTurnOnCheckBox.Name = "IsTurnOnCheckBox"
    Me.IsTurnOnCheckBox.Size = New System.Drawing.Size(296, 17)
    Me.IsTurnOnCheckBox.TabIndex = 30
    Me.IsTurnOnCheckBox.Text = "وقتی نرم افزار اجرا  شد اتوماتیک دریافت و ارسال فعال گردد"
    Me.IsTurnOnCheckBox.UseVisualStyleBackColor = True
    '
    'frmSmsDbConfig
    '
    Me.AcceptButton = Me.OK_Button
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Cancel_Button
    Me.ClientSize = New System.Drawing.Size(493, 422)
    Me.Controls.Add(Me.IsTurnOnCheckBox)
    Me.Controls.Add(Me.RadioButton2)
    Me.Controls.Add(Me.RadioButton1)
    Me.Controls.Add(Me.TabControl1)
    Me.Controls.Add(Me.PictureBox1)
    Me.Controls.Add(Me.TableLayoutPanel1)
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmSmsDbConfig"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.TableLayoutPanel1.ResumeLayout(False)
    CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.TabControl1.ResumeLayout(False)
    Me.TabPage2.ResumeLayout(False)
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.TabPage1.ResumeLayout(False)
    Me.Frame1.ResumeLayout(False)
    Me.Frame1.PerformLayout()
    Me.TabPage3.ResumeLayout(False)
    Me.TabPage3.PerformLayout()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
  Friend WithEvents OK_Button As System.Windows.Forms.Button
  Friend WithEvents Cancel_Button As System.Windows.Forms.Button
  Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
  Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
  Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
  Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
  Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
  Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
  Public WithEvents Frame1 As System.Windows.Forms.GroupBox
  Private WithEvents lblTimeout As System.Windows.Forms.Label
  Private WithEvents cboTimeout As System.Windows.Forms.ComboBox
  Friend WithEvents btnTestSms As System.Windows.Forms.Button
  Public WithEvents cboBaudRate As System.Windows.Forms.ComboBox
  Public WithEvents comboDevice As System.Windows.Forms.ComboBox
  Public WithEvents Label4 As System.Windows.Forms.Label
  Public WithEvents Label1 As System.Windows.Forms.Label
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents Label2 As System.Windows.Forms.Label
  Friend WithEvents SmsUserTextBox As System.Windows.Forms.TextBox
  Friend WithEvents btnTestConnection As System.Windows.Forms.Button
  Friend WithEvents btnWriteRegKeys As System.Windows.Forms.Button
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents DatabaseTextBox As System.Windows.Forms.TextBox
  Friend WithEvents PasswordTextBox As System.Windows.Forms.TextBox
  Friend WithEvents UserNameTextBox As System.Windows.Forms.TextBox
  Friend WithEvents ServerTextBox As System.Windows.Forms.TextBox
  Friend WithEvents Label3 As System.Windows.Forms.Label
  Friend WithEvents SenderTypeComboBox As System.Windows.Forms.ComboBox
  Friend WithEvents TabPage3 As TabPage
  Friend WithEvents CheckBox1 As CheckBox
  Public WithEvents StorageComboBox As ComboBox
  Public WithEvents Label5 As Label
  Friend WithEvents IsTurnOnCheckBox As CheckBox
  Friend WithEvents CheckBoxIndexDevice As CheckBox
  Public WithEvents Label6 As Label
  Public WithEvents IndexDeviceComboBox As ComboBox
  Public WithEvents Label9 As Label
  Public WithEvents StatusIndexComboBox As ComboBox
End Class
