<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSmsMain
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

	'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Public ToolTip1 As System.Windows.Forms.ToolTip
    Public WithEvents buttonView As System.Windows.Forms.Button
    Public WithEvents textLogfile As System.Windows.Forms.TextBox
    Public WithEvents textResult As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents _ListView_ColumnHeader_1 As System.Windows.Forms.ColumnHeader
    Public WithEvents _ListView_ColumnHeader_2 As System.Windows.Forms.ColumnHeader
    Public WithEvents _ListView_ColumnHeader_3 As System.Windows.Forms.ColumnHeader
    Public WithEvents ListView As System.Windows.Forms.ListView
    Public WithEvents buttonReceiveOptions As System.Windows.Forms.Button
    Public WithEvents buttonReceive As System.Windows.Forms.Button
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents textMessage As System.Windows.Forms.TextBox
    Public WithEvents textRecipient As System.Windows.Forms.TextBox
    Public WithEvents buttonSendOptions As System.Windows.Forms.Button
    Public WithEvents buttonSend As System.Windows.Forms.Button
    Public WithEvents Label9 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    Public WithEvents buttonPincode As System.Windows.Forms.Button
    Public WithEvents comboSpeed As System.Windows.Forms.ComboBox
    Public WithEvents comboDevice As System.Windows.Forms.ComboBox
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSmsMain))
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.Frame4 = New System.Windows.Forms.GroupBox()
    Me.buttonView = New System.Windows.Forms.Button()
    Me.textLogfile = New System.Windows.Forms.TextBox()
    Me.textResult = New System.Windows.Forms.Label()
    Me.Label6 = New System.Windows.Forms.Label()
    Me.Label5 = New System.Windows.Forms.Label()
    Me.Frame3 = New System.Windows.Forms.GroupBox()
    Me.ListView = New System.Windows.Forms.ListView()
    Me._ListView_ColumnHeader_1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me._ListView_ColumnHeader_2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me._ListView_ColumnHeader_3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
    Me.buttonReceiveOptions = New System.Windows.Forms.Button()
    Me.buttonReceive = New System.Windows.Forms.Button()
    Me.Frame2 = New System.Windows.Forms.GroupBox()
    Me.btnNext = New System.Windows.Forms.Button()
    Me.btnSendList = New System.Windows.Forms.Button()
    Me.btnShowCustomers = New System.Windows.Forms.Button()
    Me.btnSendAll = New System.Windows.Forms.Button()
    Me.textMessage = New System.Windows.Forms.TextBox()
    Me.textRecipient = New System.Windows.Forms.TextBox()
    Me.buttonSendOptions = New System.Windows.Forms.Button()
    Me.buttonSend = New System.Windows.Forms.Button()
    Me.Label9 = New System.Windows.Forms.Label()
    Me.Label3 = New System.Windows.Forms.Label()
    Me.Label2 = New System.Windows.Forms.Label()
    Me.Frame1 = New System.Windows.Forms.GroupBox()
    Me.buttonPincode = New System.Windows.Forms.Button()
    Me.comboSpeed = New System.Windows.Forms.ComboBox()
    Me.comboDevice = New System.Windows.Forms.ComboBox()
    Me.Label4 = New System.Windows.Forms.Label()
    Me.Label1 = New System.Windows.Forms.Label()
    Me.Frame4.SuspendLayout()
    Me.Frame3.SuspendLayout()
    Me.Frame2.SuspendLayout()
    Me.Frame1.SuspendLayout()
    Me.SuspendLayout()
    '
    'Frame4
    '
    Me.Frame4.BackColor = System.Drawing.SystemColors.Control
    Me.Frame4.Controls.Add(Me.buttonView)
    Me.Frame4.Controls.Add(Me.textLogfile)
    Me.Frame4.Controls.Add(Me.textResult)
    Me.Frame4.Controls.Add(Me.Label6)
    Me.Frame4.Controls.Add(Me.Label5)
    Me.Frame4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame4.Location = New System.Drawing.Point(8, 400)
    Me.Frame4.Name = "Frame4"
    Me.Frame4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Frame4.Size = New System.Drawing.Size(617, 80)
    Me.Frame4.TabIndex = 23
    Me.Frame4.TabStop = False
    Me.Frame4.Text = "نتایج و فایل گزارش"
    '
    'buttonView
    '
    Me.buttonView.BackColor = System.Drawing.SystemColors.Control
    Me.buttonView.Cursor = System.Windows.Forms.Cursors.Default
    Me.buttonView.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.buttonView.ForeColor = System.Drawing.SystemColors.ControlText
    Me.buttonView.Image = My.Resources.Resources.CommentHS
    Me.buttonView.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.buttonView.Location = New System.Drawing.Point(26, 49)
    Me.buttonView.Name = "buttonView"
    Me.buttonView.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.buttonView.Size = New System.Drawing.Size(80, 21)
    Me.buttonView.TabIndex = 19
    Me.buttonView.Text = "نمایش"
    Me.buttonView.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.buttonView.UseVisualStyleBackColor = False
    '
    'textLogfile
    '
    Me.textLogfile.AcceptsReturn = True
    Me.textLogfile.BackColor = System.Drawing.SystemColors.Window
    Me.textLogfile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.textLogfile.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.textLogfile.ForeColor = System.Drawing.SystemColors.WindowText
    Me.textLogfile.Location = New System.Drawing.Point(111, 49)
    Me.textLogfile.MaxLength = 0
    Me.textLogfile.Name = "textLogfile"
    Me.textLogfile.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.textLogfile.Size = New System.Drawing.Size(417, 21)
    Me.textLogfile.TabIndex = 18
    '
    'textResult
    '
    Me.textResult.BackColor = System.Drawing.SystemColors.Control
    Me.textResult.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
    Me.textResult.Cursor = System.Windows.Forms.Cursors.Default
    Me.textResult.ForeColor = System.Drawing.SystemColors.ControlText
    Me.textResult.Location = New System.Drawing.Point(24, 25)
    Me.textResult.Name = "textResult"
    Me.textResult.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.textResult.Size = New System.Drawing.Size(505, 21)
    Me.textResult.TabIndex = 16
    '
    'Label6
    '
    Me.Label6.AutoSize = True
    Me.Label6.BackColor = System.Drawing.SystemColors.Control
    Me.Label6.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label6.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label6.Location = New System.Drawing.Point(531, 49)
    Me.Label6.Name = "Label6"
    Me.Label6.Size = New System.Drawing.Size(74, 13)
    Me.Label6.TabIndex = 17
    Me.Label6.Text = "پرونده گزارش :"
    '
    'Label5
    '
    Me.Label5.AutoSize = True
    Me.Label5.BackColor = System.Drawing.SystemColors.Control
    Me.Label5.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label5.Location = New System.Drawing.Point(531, 25)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(38, 13)
    Me.Label5.TabIndex = 15
    Me.Label5.Text = "نتیجه :"
    '
    'Frame3
    '
    Me.Frame3.BackColor = System.Drawing.SystemColors.Control
    Me.Frame3.Controls.Add(Me.ListView)
    Me.Frame3.Controls.Add(Me.buttonReceiveOptions)
    Me.Frame3.Controls.Add(Me.buttonReceive)
    Me.Frame3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame3.Location = New System.Drawing.Point(8, 216)
    Me.Frame3.Name = "Frame3"
    Me.Frame3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Frame3.Size = New System.Drawing.Size(617, 178)
    Me.Frame3.TabIndex = 22
    Me.Frame3.TabStop = False
    Me.Frame3.Text = "دریافت پیام"
    '
    'ListView
    '
    Me.ListView.BackColor = System.Drawing.SystemColors.Window
    Me.ListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me._ListView_ColumnHeader_1, Me._ListView_ColumnHeader_2, Me._ListView_ColumnHeader_3})
    Me.ListView.ForeColor = System.Drawing.SystemColors.WindowText
    Me.ListView.FullRowSelect = True
    Me.ListView.GridLines = True
    Me.ListView.LabelEdit = True
    Me.ListView.Location = New System.Drawing.Point(9, 24)
    Me.ListView.Name = "ListView"
    Me.ListView.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.ListView.Size = New System.Drawing.Size(595, 112)
    Me.ListView.TabIndex = 12
    Me.ListView.UseCompatibleStateImageBehavior = False
    Me.ListView.View = System.Windows.Forms.View.Details
    '
    '_ListView_ColumnHeader_1
    '
    Me._ListView_ColumnHeader_1.Text = "Time"
    Me._ListView_ColumnHeader_1.Width = 106
    '
    '_ListView_ColumnHeader_2
    '
    Me._ListView_ColumnHeader_2.Text = "Sender"
    Me._ListView_ColumnHeader_2.Width = 125
    '
    '_ListView_ColumnHeader_3
    '
    Me._ListView_ColumnHeader_3.Text = "Message"
    Me._ListView_ColumnHeader_3.Width = 980
    '
    'buttonReceiveOptions
    '
    Me.buttonReceiveOptions.BackColor = System.Drawing.SystemColors.Control
    Me.buttonReceiveOptions.Cursor = System.Windows.Forms.Cursors.Default
    Me.buttonReceiveOptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.buttonReceiveOptions.ForeColor = System.Drawing.SystemColors.ControlText
    Me.buttonReceiveOptions.Image = My.Resources.Resources.OptionsHS
    Me.buttonReceiveOptions.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.buttonReceiveOptions.Location = New System.Drawing.Point(9, 144)
    Me.buttonReceiveOptions.Name = "buttonReceiveOptions"
    Me.buttonReceiveOptions.Size = New System.Drawing.Size(96, 21)
    Me.buttonReceiveOptions.TabIndex = 13
    Me.buttonReceiveOptions.Text = "تنظیمات..."
    Me.buttonReceiveOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.buttonReceiveOptions.UseVisualStyleBackColor = False
    '
    'buttonReceive
    '
    Me.buttonReceive.BackColor = System.Drawing.SystemColors.Control
    Me.buttonReceive.Cursor = System.Windows.Forms.Cursors.Default
    Me.buttonReceive.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.buttonReceive.ForeColor = System.Drawing.SystemColors.ControlText
    Me.buttonReceive.Image = My.Resources.Resources.NewMessageHS
    Me.buttonReceive.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.buttonReceive.Location = New System.Drawing.Point(108, 144)
    Me.buttonReceive.Name = "buttonReceive"
    Me.buttonReceive.Size = New System.Drawing.Size(96, 21)
    Me.buttonReceive.TabIndex = 14
    Me.buttonReceive.Text = "دریافت..."
    Me.buttonReceive.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.buttonReceive.UseVisualStyleBackColor = False
    '
    'Frame2
    '
    Me.Frame2.BackColor = System.Drawing.SystemColors.Control
    Me.Frame2.Controls.Add(Me.btnNext)
    Me.Frame2.Controls.Add(Me.btnSendList)
    Me.Frame2.Controls.Add(Me.btnShowCustomers)
    Me.Frame2.Controls.Add(Me.btnSendAll)
    Me.Frame2.Controls.Add(Me.textMessage)
    Me.Frame2.Controls.Add(Me.textRecipient)
    Me.Frame2.Controls.Add(Me.buttonSendOptions)
    Me.Frame2.Controls.Add(Me.buttonSend)
    Me.Frame2.Controls.Add(Me.Label9)
    Me.Frame2.Controls.Add(Me.Label3)
    Me.Frame2.Controls.Add(Me.Label2)
    Me.Frame2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.Frame2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame2.Location = New System.Drawing.Point(8, 88)
    Me.Frame2.Name = "Frame2"
    Me.Frame2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Frame2.Size = New System.Drawing.Size(617, 125)
    Me.Frame2.TabIndex = 21
    Me.Frame2.TabStop = False
    Me.Frame2.Text = "ارسال پیام"
    '
    'btnNext
    '
    Me.btnNext.BackColor = System.Drawing.SystemColors.Control
    Me.btnNext.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.btnNext.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnNext.Image = My.Resources.Resources.DataContainer_MovePreviousHS
    Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnNext.Location = New System.Drawing.Point(9, 25)
    Me.btnNext.Name = "btnNext"
    Me.btnNext.Size = New System.Drawing.Size(21, 21)
    Me.btnNext.TabIndex = 30
    Me.btnNext.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnNext.UseVisualStyleBackColor = False
    '
    'btnSendList
    '
    Me.btnSendList.BackColor = System.Drawing.SystemColors.Control
    Me.btnSendList.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnSendList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.btnSendList.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnSendList.Image = My.Resources.Resources.NewReportHS
    Me.btnSendList.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnSendList.Location = New System.Drawing.Point(36, 25)
    Me.btnSendList.Name = "btnSendList"
    Me.btnSendList.Size = New System.Drawing.Size(144, 21)
    Me.btnSendList.TabIndex = 29
    Me.btnSendList.Text = "دريافت ليست شماره ها"
    Me.btnSendList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnSendList.UseVisualStyleBackColor = False
    '
    'btnShowCustomers
    '
    Me.btnShowCustomers.Image = My.Resources.Resources.EditInformationHS
    Me.btnShowCustomers.Location = New System.Drawing.Point(494, 25)
    Me.btnShowCustomers.Name = "btnShowCustomers"
    Me.btnShowCustomers.Size = New System.Drawing.Size(19, 19)
    Me.btnShowCustomers.TabIndex = 28
    Me.btnShowCustomers.UseVisualStyleBackColor = True
    '
    'btnSendAll
    '
    Me.btnSendAll.BackColor = System.Drawing.SystemColors.Control
    Me.btnSendAll.Cursor = System.Windows.Forms.Cursors.Default
    Me.btnSendAll.Enabled = False
    Me.btnSendAll.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.btnSendAll.ForeColor = System.Drawing.SystemColors.ControlText
    Me.btnSendAll.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.btnSendAll.Location = New System.Drawing.Point(10, 71)
    Me.btnSendAll.Name = "btnSendAll"
    Me.btnSendAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.btnSendAll.Size = New System.Drawing.Size(132, 21)
    Me.btnSendAll.TabIndex = 27
    Me.btnSendAll.Text = "ارسال برای همه ..."
    Me.btnSendAll.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.btnSendAll.UseVisualStyleBackColor = False
    '
    'textMessage
    '
    Me.textMessage.AcceptsReturn = True
    Me.textMessage.BackColor = System.Drawing.SystemColors.Window
    Me.textMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.textMessage.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.textMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.textMessage.ForeColor = System.Drawing.SystemColors.WindowText
    Me.textMessage.Location = New System.Drawing.Point(8, 47)
    Me.textMessage.MaxLength = 160
    Me.textMessage.Name = "textMessage"
    Me.textMessage.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.textMessage.Size = New System.Drawing.Size(505, 20)
    Me.textMessage.TabIndex = 9
    '
    'textRecipient
    '
    Me.textRecipient.AcceptsReturn = True
    Me.textRecipient.BackColor = System.Drawing.SystemColors.Window
    Me.textRecipient.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
    Me.textRecipient.Cursor = System.Windows.Forms.Cursors.IBeam
    Me.textRecipient.ForeColor = System.Drawing.SystemColors.WindowText
    Me.textRecipient.Location = New System.Drawing.Point(320, 24)
    Me.textRecipient.MaxLength = 15
    Me.textRecipient.Name = "textRecipient"
    Me.textRecipient.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.textRecipient.Size = New System.Drawing.Size(193, 21)
    Me.textRecipient.TabIndex = 7
    '
    'buttonSendOptions
    '
    Me.buttonSendOptions.BackColor = System.Drawing.SystemColors.Control
    Me.buttonSendOptions.Cursor = System.Windows.Forms.Cursors.Default
    Me.buttonSendOptions.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.buttonSendOptions.ForeColor = System.Drawing.SystemColors.ControlText
    Me.buttonSendOptions.Image = My.Resources.Resources.OptionsHS
    Me.buttonSendOptions.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.buttonSendOptions.Location = New System.Drawing.Point(148, 71)
    Me.buttonSendOptions.Name = "buttonSendOptions"
    Me.buttonSendOptions.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.buttonSendOptions.Size = New System.Drawing.Size(96, 21)
    Me.buttonSendOptions.TabIndex = 10
    Me.buttonSendOptions.Text = "تنظیمات..."
    Me.buttonSendOptions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.buttonSendOptions.UseVisualStyleBackColor = False
    '
    'buttonSend
    '
    Me.buttonSend.BackColor = System.Drawing.SystemColors.Control
    Me.buttonSend.Cursor = System.Windows.Forms.Cursors.Default
    Me.buttonSend.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.buttonSend.ForeColor = System.Drawing.SystemColors.ControlText
    Me.buttonSend.Image = My.Resources.Resources.EnvelopeHS
    Me.buttonSend.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.buttonSend.Location = New System.Drawing.Point(250, 71)
    Me.buttonSend.Name = "buttonSend"
    Me.buttonSend.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.buttonSend.Size = New System.Drawing.Size(96, 21)
    Me.buttonSend.TabIndex = 11
    Me.buttonSend.Text = "ارسال..."
    Me.buttonSend.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.buttonSend.UseVisualStyleBackColor = False
    '
    'Label9
    '
    Me.Label9.BackColor = System.Drawing.SystemColors.Control
    Me.Label9.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label9.Location = New System.Drawing.Point(104, 87)
    Me.Label9.Name = "Label9"
    Me.Label9.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Label9.Size = New System.Drawing.Size(507, 34)
    Me.Label9.TabIndex = 26
    Me.Label9.Text = "نکته : از فرمت بین اللملی استفاده کنید." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "برای مثال برای ارسال بجای استفاده از شماره 00989120000000   از ش" & _
    "ماره +989120000000 استفاده کنید."
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.BackColor = System.Drawing.SystemColors.Control
    Me.Label3.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label3.Location = New System.Drawing.Point(520, 47)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(31, 13)
    Me.Label3.TabIndex = 8
    Me.Label3.Text = "پیام :"
    '
    'Label2
    '
    Me.Label2.AutoSize = True
    Me.Label2.BackColor = System.Drawing.SystemColors.Control
    Me.Label2.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label2.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label2.Location = New System.Drawing.Point(512, 24)
    Me.Label2.Name = "Label2"
    Me.Label2.Size = New System.Drawing.Size(104, 13)
    Me.Label2.TabIndex = 6
    Me.Label2.Text = "شماره دریافت کننده :"
    '
    'Frame1
    '
    Me.Frame1.BackColor = System.Drawing.SystemColors.Control
    Me.Frame1.Controls.Add(Me.buttonPincode)
    Me.Frame1.Controls.Add(Me.comboSpeed)
    Me.Frame1.Controls.Add(Me.comboDevice)
    Me.Frame1.Controls.Add(Me.Label4)
    Me.Frame1.Controls.Add(Me.Label1)
    Me.Frame1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Frame1.Location = New System.Drawing.Point(8, 0)
    Me.Frame1.Name = "Frame1"
    Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Frame1.Size = New System.Drawing.Size(617, 84)
    Me.Frame1.TabIndex = 0
    Me.Frame1.TabStop = False
    Me.Frame1.Text = "تنظیمات ارسال GSM Modem/Phone "
    '
    'buttonPincode
    '
    Me.buttonPincode.BackColor = System.Drawing.SystemColors.Control
    Me.buttonPincode.Cursor = System.Windows.Forms.Cursors.Default
    Me.buttonPincode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.buttonPincode.ForeColor = System.Drawing.SystemColors.ControlText
    Me.buttonPincode.Image = My.Resources.Resources.PrimaryKeyHS
    Me.buttonPincode.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
    Me.buttonPincode.Location = New System.Drawing.Point(35, 49)
    Me.buttonPincode.Name = "buttonPincode"
    Me.buttonPincode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.buttonPincode.Size = New System.Drawing.Size(147, 23)
    Me.buttonPincode.TabIndex = 5
    Me.buttonPincode.Text = "ورود کد ورود(PinCode)..."
    Me.buttonPincode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
    Me.buttonPincode.UseVisualStyleBackColor = False
    '
    'comboSpeed
    '
    Me.comboSpeed.BackColor = System.Drawing.SystemColors.Window
    Me.comboSpeed.Cursor = System.Windows.Forms.Cursors.Default
    Me.comboSpeed.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.comboSpeed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.comboSpeed.ForeColor = System.Drawing.SystemColors.WindowText
    Me.comboSpeed.Location = New System.Drawing.Point(422, 24)
    Me.comboSpeed.Name = "comboSpeed"
    Me.comboSpeed.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.comboSpeed.Size = New System.Drawing.Size(81, 21)
    Me.comboSpeed.TabIndex = 4
    '
    'comboDevice
    '
    Me.comboDevice.BackColor = System.Drawing.SystemColors.Window
    Me.comboDevice.Cursor = System.Windows.Forms.Cursors.Default
    Me.comboDevice.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
    Me.comboDevice.FlatStyle = System.Windows.Forms.FlatStyle.Popup
    Me.comboDevice.ForeColor = System.Drawing.SystemColors.WindowText
    Me.comboDevice.Location = New System.Drawing.Point(35, 24)
    Me.comboDevice.Name = "comboDevice"
    Me.comboDevice.RightToLeft = System.Windows.Forms.RightToLeft.No
    Me.comboDevice.Size = New System.Drawing.Size(320, 21)
    Me.comboDevice.TabIndex = 2
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.BackColor = System.Drawing.SystemColors.Control
    Me.Label4.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label4.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label4.Location = New System.Drawing.Point(509, 27)
    Me.Label4.Name = "Label4"
    Me.Label4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Label4.Size = New System.Drawing.Size(89, 13)
    Me.Label4.TabIndex = 3
    Me.Label4.Text = "سرعت سیستم :"
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.BackColor = System.Drawing.SystemColors.Control
    Me.Label1.Cursor = System.Windows.Forms.Cursors.Default
    Me.Label1.ForeColor = System.Drawing.SystemColors.ControlText
    Me.Label1.Location = New System.Drawing.Point(361, 27)
    Me.Label1.Name = "Label1"
    Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.Label1.Size = New System.Drawing.Size(48, 13)
    Me.Label1.TabIndex = 1
    Me.Label1.Text = "دستگاه :"
    '
    'frmSmsMain
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(630, 497)
    Me.Controls.Add(Me.Frame4)
    Me.Controls.Add(Me.Frame3)
    Me.Controls.Add(Me.Frame2)
    Me.Controls.Add(Me.Frame1)
    Me.Cursor = System.Windows.Forms.Cursors.Default
    Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.KeyPreview = True
    Me.Location = New System.Drawing.Point(4, 23)
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "frmSmsMain"
    Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "ارسال SMS و Pager  "
    Me.Frame4.ResumeLayout(False)
    Me.Frame4.PerformLayout()
    Me.Frame3.ResumeLayout(False)
    Me.Frame2.ResumeLayout(False)
    Me.Frame2.PerformLayout()
    Me.Frame1.ResumeLayout(False)
    Me.Frame1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Public WithEvents btnSendAll As System.Windows.Forms.Button
  Friend WithEvents btnShowCustomers As System.Windows.Forms.Button
  Public WithEvents btnSendList As System.Windows.Forms.Button
  Public WithEvents btnNext As System.Windows.Forms.Button
#End Region
End Class
