<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSMSCartable
#Region "Windows Form Designer generated code "
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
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
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Label6 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSMSCartable))
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("دریافتی", 8, 8)
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("ارسالی")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("حذف شده")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("پیش نویس")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("بایگانی")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("تکالیف")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("تماس ها")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("جستجو")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("مرکز پیام ", 11, 11, New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode9, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15})
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("مرکز فرم داخلی", 0, 0, New System.Windows.Forms.TreeNode() {TreeNode7})
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.tslMain = New System.Windows.Forms.ToolStrip
        Me.tsbAcnAddNew = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator15 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbAcnUpdate = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator16 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbAcnRemove = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator23 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbSendToSurvey = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator18 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripDropDownButton1 = New System.Windows.Forms.ToolStripDropDownButton
        Me.ReciveDataFromExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.tsbAcnExit = New System.Windows.Forms.ToolStripButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.TreeView2 = New System.Windows.Forms.TreeView
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnPause = New System.Windows.Forms.Button
        Me.btnSend = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.DataGridViewDraft = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnLastStatus8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column15SMS_SendDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewSend = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnLastStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnSMS_SendDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewRecive = New System.Windows.Forms.DataGridView
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ColumnLastStatus2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ListBox1 = New System.Windows.Forms.ListBox
        Me.btnReports = New System.Windows.Forms.Button
        Me.btnFromDate = New System.Windows.Forms.Button
        Me.btnFilter = New System.Windows.Forms.Button
        Me.btnToDate = New System.Windows.Forms.Button
        Me.CheckBoxDate = New System.Windows.Forms.CheckBox
        Me.fromDateTextBox = New System.Windows.Forms.MaskedTextBox
        Me.toDateTextBox = New System.Windows.Forms.MaskedTextBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Label6 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Me.tslMain.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridViewDraft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewSend, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewRecive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label6
        '
        Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(584, 149)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(44, 13)
        Label6.TabIndex = 10191
        Label6.Text = "تا تاریخ :"
        '
        'Label5
        '
        Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(746, 153)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(45, 13)
        Label5.TabIndex = 10190
        Label5.Text = "از تاريخ :"
        '
        'Timer1
        '
        Me.Timer1.Interval = 45000
        '
        'RadioButton1
        '
        Me.RadioButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Location = New System.Drawing.Point(845, 12)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(141, 17)
        Me.RadioButton1.TabIndex = 26
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "ارسال از طریق GSM مودم"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'tslMain
        '
        Me.tslMain.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.tslMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbAcnAddNew, Me.ToolStripSeparator15, Me.tsbAcnUpdate, Me.ToolStripSeparator16, Me.tsbAcnRemove, Me.ToolStripSeparator23, Me.tsbSendToSurvey, Me.ToolStripSeparator18, Me.ToolStripDropDownButton1, Me.ToolStripSeparator1, Me.tsbAcnExit})
        Me.tslMain.Location = New System.Drawing.Point(0, 35)
        Me.tslMain.Name = "tslMain"
        Me.tslMain.Size = New System.Drawing.Size(992, 25)
        Me.tslMain.TabIndex = 29
        '
        'tsbAcnAddNew
        '
        Me.tsbAcnAddNew.Image = My.Resources.Resources.NewDocumentHS
        Me.tsbAcnAddNew.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAcnAddNew.Name = "tsbAcnAddNew"
        Me.tsbAcnAddNew.Size = New System.Drawing.Size(92, 22)
        Me.tsbAcnAddNew.Text = " آیتم جدید  F2"
        Me.tsbAcnAddNew.ToolTipText = "برای اضافه کردن آیتم جدید روی این آیتم کلیک کنید"
        '
        'ToolStripSeparator15
        '
        Me.ToolStripSeparator15.Name = "ToolStripSeparator15"
        Me.ToolStripSeparator15.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAcnUpdate
        '
        Me.tsbAcnUpdate.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAcnUpdate.Name = "tsbAcnUpdate"
        Me.tsbAcnUpdate.Size = New System.Drawing.Size(108, 22)
        Me.tsbAcnUpdate.Text = "اضافه کردن گروهی "
        Me.tsbAcnUpdate.ToolTipText = "برای ثبت اطلاعات درج شده بر روی این کلیک کنید"
        '
        'ToolStripSeparator16
        '
        Me.ToolStripSeparator16.Name = "ToolStripSeparator16"
        Me.ToolStripSeparator16.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAcnRemove
        '
        Me.tsbAcnRemove.Image = My.Resources.Resources.DeleteHS
        Me.tsbAcnRemove.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAcnRemove.Name = "tsbAcnRemove"
        Me.tsbAcnRemove.Size = New System.Drawing.Size(85, 22)
        Me.tsbAcnRemove.Text = "   حذف    F6"
        Me.tsbAcnRemove.ToolTipText = "برای حذف اطلاعات ثبت شده این سند بر روی این کلیک کنید , اطلاعات بعد از حذف شدن " & _
            "قابل بازیابی نمی باشند"
        '
        'ToolStripSeparator23
        '
        Me.ToolStripSeparator23.Name = "ToolStripSeparator23"
        Me.ToolStripSeparator23.Size = New System.Drawing.Size(6, 25)
        '
        'tsbSendToSurvey
        '
        Me.tsbSendToSurvey.Image = My.Resources.Resources.CheckGrammarHS
        Me.tsbSendToSurvey.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbSendToSurvey.Name = "tsbSendToSurvey"
        Me.tsbSendToSurvey.Size = New System.Drawing.Size(94, 22)
        Me.tsbSendToSurvey.Text = "    تنظیمات    "
        '
        'ToolStripSeparator18
        '
        Me.ToolStripSeparator18.Name = "ToolStripSeparator18"
        Me.ToolStripSeparator18.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripDropDownButton1
        '
        Me.ToolStripDropDownButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReciveDataFromExcelToolStripMenuItem})
        Me.ToolStripDropDownButton1.Image = My.Resources.Resources.OptionsHS
        Me.ToolStripDropDownButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripDropDownButton1.Name = "ToolStripDropDownButton1"
        Me.ToolStripDropDownButton1.Size = New System.Drawing.Size(103, 22)
        Me.ToolStripDropDownButton1.Text = "     امکانات     "
        '
        'ReciveDataFromExcelToolStripMenuItem
        '
        Me.ReciveDataFromExcelToolStripMenuItem.Image = My.Resources.Resources.excel
        Me.ReciveDataFromExcelToolStripMenuItem.Name = "ReciveDataFromExcelToolStripMenuItem"
        Me.ReciveDataFromExcelToolStripMenuItem.Size = New System.Drawing.Size(195, 22)
        Me.ReciveDataFromExcelToolStripMenuItem.Text = "دریافت اطلاعات از اکسل"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'tsbAcnExit
        '
        Me.tsbAcnExit.Image = My.Resources.Resources.HomeHS
        Me.tsbAcnExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbAcnExit.Name = "tsbAcnExit"
        Me.tsbAcnExit.Size = New System.Drawing.Size(90, 22)
        Me.tsbAcnExit.Text = "انصراف  ESC"
        Me.tsbAcnExit.ToolTipText = "برای خارج شدن از فرم بکار می رود"
        '
        'RadioButton2
        '
        Me.RadioButton2.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(684, 12)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(138, 17)
        Me.RadioButton2.TabIndex = 27
        Me.RadioButton2.Text = "ارسال از طریق پایگاه داده"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.Filter = "Excel 2003 File|*.xls|Excel 2007 File|*.xlsb"
        Me.SaveFileDialog1.Title = "محل ذخیره فایل اکسل"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "root.gif")
        Me.ImageList1.Images.SetKeyName(1, "folders.gif")
        Me.ImageList1.Images.SetKeyName(2, "tasks.gif")
        Me.ImageList1.Images.SetKeyName(3, "contacts.gif")
        Me.ImageList1.Images.SetKeyName(4, "deleted.gif")
        Me.ImageList1.Images.SetKeyName(5, "deletedFolder.gif")
        Me.ImageList1.Images.SetKeyName(6, "drafts.gif")
        Me.ImageList1.Images.SetKeyName(7, "folder.gif")
        Me.ImageList1.Images.SetKeyName(8, "inbox.gif")
        Me.ImageList1.Images.SetKeyName(9, "journal.gif")
        Me.ImageList1.Images.SetKeyName(10, "junk.gif")
        Me.ImageList1.Images.SetKeyName(11, "notes.gif")
        Me.ImageList1.Images.SetKeyName(12, "outbox.gif")
        Me.ImageList1.Images.SetKeyName(13, "search.gif")
        Me.ImageList1.Images.SetKeyName(14, "searchFolder.gif")
        Me.ImageList1.Images.SetKeyName(15, "sentItems.gif")
        Me.ImageList1.Images.SetKeyName(16, "NOTEBK.ICO")
        '
        'TreeView2
        '
        Me.TreeView2.Dock = System.Windows.Forms.DockStyle.Right
        Me.TreeView2.ImageIndex = 0
        Me.TreeView2.ImageList = Me.ImageList1
        Me.TreeView2.Location = New System.Drawing.Point(822, 100)
        Me.TreeView2.Name = "TreeView2"
        TreeNode8.ImageIndex = 8
        TreeNode8.Name = "Node2"
        TreeNode8.SelectedImageIndex = 8
        TreeNode8.Text = "دریافتی"
        TreeNode9.ImageKey = "sentItems.gif"
        TreeNode9.Name = "Node3"
        TreeNode9.SelectedImageKey = "sentItems.gif"
        TreeNode9.Text = "ارسالی"
        TreeNode10.ImageKey = "deletedFolder.gif"
        TreeNode10.Name = "Node4"
        TreeNode10.SelectedImageKey = "deleted.gif"
        TreeNode10.Text = "حذف شده"
        TreeNode11.ImageKey = "drafts.gif"
        TreeNode11.Name = "Node5"
        TreeNode11.SelectedImageKey = "drafts.gif"
        TreeNode11.Text = "پیش نویس"
        TreeNode12.ImageKey = "journal.gif"
        TreeNode12.Name = "Node6"
        TreeNode12.SelectedImageKey = "journal.gif"
        TreeNode12.Text = "بایگانی"
        TreeNode13.ImageKey = "tasks.gif"
        TreeNode13.Name = "Node7"
        TreeNode13.SelectedImageKey = "tasks.gif"
        TreeNode13.Text = "تکالیف"
        TreeNode14.ImageKey = "contacts.gif"
        TreeNode14.Name = "Node8"
        TreeNode14.SelectedImageKey = "contacts.gif"
        TreeNode14.Text = "تماس ها"
        TreeNode15.ImageKey = "searchFolder.gif"
        TreeNode15.Name = "Node9"
        TreeNode15.SelectedImageKey = "searchFolder.gif"
        TreeNode15.Text = "جستجو"
        TreeNode7.ImageIndex = 11
        TreeNode7.Name = "Node1"
        TreeNode7.SelectedImageIndex = 11
        TreeNode7.Text = "مرکز پیام "
        TreeNode6.ImageIndex = 0
        TreeNode6.Name = "Node6"
        TreeNode6.SelectedImageIndex = 0
        TreeNode6.Text = "مرکز فرم داخلی"
        Me.TreeView2.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6})
        Me.TreeView2.RightToLeftLayout = True
        Me.TreeView2.SelectedImageIndex = 0
        Me.TreeView2.Size = New System.Drawing.Size(170, 522)
        Me.TreeView2.TabIndex = 8
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = My.Resources.Resources.solnsbanner_left
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(992, 35)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        '
        'btnPause
        '
        Me.btnPause.Enabled = False
        Me.btnPause.Image = My.Resources.Resources.PauseHS
        Me.btnPause.Location = New System.Drawing.Point(145, 11)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(34, 23)
        Me.btnPause.TabIndex = 2
        Me.btnPause.UseVisualStyleBackColor = True
        '
        'btnSend
        '
        Me.btnSend.Image = My.Resources.Resources.PlayHS
        Me.btnSend.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSend.Location = New System.Drawing.Point(7, 11)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(132, 23)
        Me.btnSend.TabIndex = 1
        Me.btnSend.Text = "ارسال"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.BackgroundImage = CType(resources.GetObject("GroupBox2.BackgroundImage"), System.Drawing.Image)
        Me.GroupBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.GroupBox2.Controls.Add(Me.DataGridViewDraft)
        Me.GroupBox2.Controls.Add(Me.DataGridViewSend)
        Me.GroupBox2.Controls.Add(Me.DataGridViewRecive)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 100)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(822, 522)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        '
        'DataGridViewDraft
        '
        Me.DataGridViewDraft.AllowUserToAddRows = False
        Me.DataGridViewDraft.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridViewDraft.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewDraft.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewDraft.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column2, Me.Column3, Me.Column5, Me.Column6, Me.Column7, Me.ColumnLastStatus8, Me.Column8, Me.Column11, Me.Column15SMS_SendDate})
        Me.DataGridViewDraft.Location = New System.Drawing.Point(138, 102)
        Me.DataGridViewDraft.Name = "DataGridViewDraft"
        Me.DataGridViewDraft.ReadOnly = True
        Me.DataGridViewDraft.Size = New System.Drawing.Size(564, 92)
        Me.DataGridViewDraft.TabIndex = 0
        Me.DataGridViewDraft.Visible = False
        '
        'Column1
        '
        Me.Column1.DataPropertyName = "SMS_ID"
        Me.Column1.HeaderText = "ردیف"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'Column2
        '
        Me.Column2.DataPropertyName = "SMS_Number"
        Me.Column2.HeaderText = "شماره"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.DataPropertyName = "SMS_DESC"
        Me.Column3.HeaderText = "شرح"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        '
        'Column5
        '
        Me.Column5.DataPropertyName = "SMS_Date"
        Me.Column5.HeaderText = "تاریخ"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'Column6
        '
        Me.Column6.DataPropertyName = "StatusDesc"
        Me.Column6.HeaderText = "وضعیت"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        '
        'Column7
        '
        Me.Column7.DataPropertyName = "CustomerName"
        Me.Column7.HeaderText = "ارسال کننده"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        '
        'ColumnLastStatus8
        '
        Me.ColumnLastStatus8.DataPropertyName = "LastStatus"
        Me.ColumnLastStatus8.HeaderText = "ارسالی"
        Me.ColumnLastStatus8.Name = "ColumnLastStatus8"
        Me.ColumnLastStatus8.ReadOnly = True
        '
        'Column8
        '
        Me.Column8.DataPropertyName = "SMS_LINE"
        Me.Column8.HeaderText = "خط"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 30
        '
        'Column11
        '
        Me.Column11.DataPropertyName = "LineDesc"
        Me.Column11.HeaderText = "شرح خط"
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        '
        'Column15SMS_SendDate
        '
        Me.Column15SMS_SendDate.DataPropertyName = "SMS_SendDate"
        DataGridViewCellStyle2.Format = "T"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Column15SMS_SendDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column15SMS_SendDate.HeaderText = "ساعت"
        Me.Column15SMS_SendDate.Name = "Column15SMS_SendDate"
        Me.Column15SMS_SendDate.ReadOnly = True
        '
        'DataGridViewSend
        '
        Me.DataGridViewSend.AllowUserToAddRows = False
        Me.DataGridViewSend.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridViewSend.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewSend.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewSend.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.Column4, Me.ColumnLastStatus, Me.Column9, Me.Column12, Me.ColumnSMS_SendDate})
        Me.DataGridViewSend.Location = New System.Drawing.Point(36, 200)
        Me.DataGridViewSend.Name = "DataGridViewSend"
        Me.DataGridViewSend.ReadOnly = True
        Me.DataGridViewSend.Size = New System.Drawing.Size(778, 62)
        Me.DataGridViewSend.TabIndex = 1
        Me.DataGridViewSend.Visible = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "SMS_ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ردیف"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "SMS_Number"
        Me.DataGridViewTextBoxColumn2.HeaderText = "شماره"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "SMS_DESC"
        Me.DataGridViewTextBoxColumn3.HeaderText = "شرح"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "SMS_Date"
        Me.DataGridViewTextBoxColumn4.HeaderText = "تاریخ"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "StatusDesc"
        Me.DataGridViewTextBoxColumn5.HeaderText = "وضعیت"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "CustomerName"
        Me.DataGridViewTextBoxColumn6.HeaderText = "ارسال کننده"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        '
        'Column4
        '
        Me.Column4.DataPropertyName = "SMS_FLAG"
        Me.Column4.HeaderText = "#"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 30
        '
        'ColumnLastStatus
        '
        Me.ColumnLastStatus.DataPropertyName = "LastStatus"
        Me.ColumnLastStatus.HeaderText = "ارسالی"
        Me.ColumnLastStatus.Name = "ColumnLastStatus"
        Me.ColumnLastStatus.ReadOnly = True
        '
        'Column9
        '
        Me.Column9.DataPropertyName = "SMS_LINE"
        Me.Column9.HeaderText = "خط"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 30
        '
        'Column12
        '
        Me.Column12.DataPropertyName = "LineDesc"
        Me.Column12.HeaderText = "شرح خط"
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'ColumnSMS_SendDate
        '
        Me.ColumnSMS_SendDate.DataPropertyName = "SMS_SendDate"
        DataGridViewCellStyle4.Format = "T"
        Me.ColumnSMS_SendDate.DefaultCellStyle = DataGridViewCellStyle4
        Me.ColumnSMS_SendDate.HeaderText = "ساعت"
        Me.ColumnSMS_SendDate.Name = "ColumnSMS_SendDate"
        Me.ColumnSMS_SendDate.ReadOnly = True
        '
        'DataGridViewRecive
        '
        Me.DataGridViewRecive.AllowUserToAddRows = False
        Me.DataGridViewRecive.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DataGridViewRecive.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewRecive.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewRecive.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.ColumnLastStatus2, Me.Column10, Me.Column13, Me.Column14})
        Me.DataGridViewRecive.Location = New System.Drawing.Point(-21, 268)
        Me.DataGridViewRecive.Name = "DataGridViewRecive"
        Me.DataGridViewRecive.ReadOnly = True
        Me.DataGridViewRecive.Size = New System.Drawing.Size(634, 67)
        Me.DataGridViewRecive.TabIndex = 1
        Me.DataGridViewRecive.Visible = False
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "SMS_ID"
        Me.DataGridViewTextBoxColumn7.HeaderText = "ردیف"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "SMS_Number"
        Me.DataGridViewTextBoxColumn8.HeaderText = "شماره"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        Me.DataGridViewTextBoxColumn8.ReadOnly = True
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "SMS_DESC"
        Me.DataGridViewTextBoxColumn9.HeaderText = "شرح"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        Me.DataGridViewTextBoxColumn9.ReadOnly = True
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "SMS_Date"
        Me.DataGridViewTextBoxColumn10.HeaderText = "تاریخ"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "StatusDesc"
        Me.DataGridViewTextBoxColumn11.HeaderText = "وضعیت"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "CustomerName"
        Me.DataGridViewTextBoxColumn12.HeaderText = "دریافت کننده"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        '
        'ColumnLastStatus2
        '
        Me.ColumnLastStatus2.DataPropertyName = "LastStatus"
        Me.ColumnLastStatus2.HeaderText = "ارسالی"
        Me.ColumnLastStatus2.Name = "ColumnLastStatus2"
        Me.ColumnLastStatus2.ReadOnly = True
        '
        'Column10
        '
        Me.Column10.DataPropertyName = "SMS_LINE"
        Me.Column10.HeaderText = "خط"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.Width = 30
        '
        'Column13
        '
        Me.Column13.DataPropertyName = "LineDesc"
        Me.Column13.HeaderText = "شرح خط"
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        '
        'Column14
        '
        Me.Column14.DataPropertyName = "SMS_SendDate"
        DataGridViewCellStyle6.Format = "T"
        Me.Column14.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column14.HeaderText = "ساعت"
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ListBox1)
        Me.GroupBox1.Controls.Add(Label6)
        Me.GroupBox1.Controls.Add(Label5)
        Me.GroupBox1.Controls.Add(Me.btnReports)
        Me.GroupBox1.Controls.Add(Me.btnFromDate)
        Me.GroupBox1.Controls.Add(Me.btnFilter)
        Me.GroupBox1.Controls.Add(Me.btnToDate)
        Me.GroupBox1.Controls.Add(Me.CheckBoxDate)
        Me.GroupBox1.Controls.Add(Me.fromDateTextBox)
        Me.GroupBox1.Controls.Add(Me.toDateTextBox)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.GroupBox1.Location = New System.Drawing.Point(3, 346)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(816, 173)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Location = New System.Drawing.Point(3, 17)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(810, 95)
        Me.ListBox1.TabIndex = 10194
        '
        'btnReports
        '
        Me.btnReports.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnReports.Image = My.Resources.Resources.excel
        Me.btnReports.Location = New System.Drawing.Point(4, 145)
        Me.btnReports.Name = "btnReports"
        Me.btnReports.Size = New System.Drawing.Size(26, 23)
        Me.btnReports.TabIndex = 10193
        Me.btnReports.UseVisualStyleBackColor = True
        '
        'btnFromDate
        '
        Me.btnFromDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFromDate.BackColor = System.Drawing.Color.Transparent
        Me.btnFromDate.ForeColor = System.Drawing.Color.Black
        Me.btnFromDate.Image = CType(resources.GetObject("btnFromDate.Image"), System.Drawing.Image)
        Me.btnFromDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFromDate.Location = New System.Drawing.Point(638, 146)
        Me.btnFromDate.Name = "btnFromDate"
        Me.btnFromDate.Size = New System.Drawing.Size(21, 20)
        Me.btnFromDate.TabIndex = 10187
        Me.btnFromDate.UseVisualStyleBackColor = False
        '
        'btnFilter
        '
        Me.btnFilter.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnFilter.Image = My.Resources.Resources.Filter2HS
        Me.btnFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFilter.Location = New System.Drawing.Point(36, 145)
        Me.btnFilter.Name = "btnFilter"
        Me.btnFilter.Size = New System.Drawing.Size(86, 23)
        Me.btnFilter.TabIndex = 10192
        Me.btnFilter.Text = "فیلتر"
        Me.btnFilter.UseVisualStyleBackColor = True
        '
        'btnToDate
        '
        Me.btnToDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnToDate.BackColor = System.Drawing.Color.Transparent
        Me.btnToDate.ForeColor = System.Drawing.Color.Black
        Me.btnToDate.Image = CType(resources.GetObject("btnToDate.Image"), System.Drawing.Image)
        Me.btnToDate.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnToDate.Location = New System.Drawing.Point(482, 145)
        Me.btnToDate.Name = "btnToDate"
        Me.btnToDate.Size = New System.Drawing.Size(22, 21)
        Me.btnToDate.TabIndex = 10189
        Me.btnToDate.TabStop = False
        Me.btnToDate.UseVisualStyleBackColor = False
        '
        'CheckBoxDate
        '
        Me.CheckBoxDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CheckBoxDate.AutoSize = True
        Me.CheckBoxDate.Location = New System.Drawing.Point(796, 149)
        Me.CheckBoxDate.Name = "CheckBoxDate"
        Me.CheckBoxDate.Size = New System.Drawing.Size(15, 14)
        Me.CheckBoxDate.TabIndex = 10185
        Me.CheckBoxDate.UseVisualStyleBackColor = True
        '
        'fromDateTextBox
        '
        Me.fromDateTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.fromDateTextBox.Location = New System.Drawing.Point(638, 146)
        Me.fromDateTextBox.Mask = "0000/00/00"
        Me.fromDateTextBox.Name = "fromDateTextBox"
        Me.fromDateTextBox.Size = New System.Drawing.Size(95, 21)
        Me.fromDateTextBox.TabIndex = 10186
        '
        'toDateTextBox
        '
        Me.toDateTextBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.toDateTextBox.Location = New System.Drawing.Point(482, 145)
        Me.toDateTextBox.Mask = "0000/00/00"
        Me.toDateTextBox.Name = "toDateTextBox"
        Me.toDateTextBox.Size = New System.Drawing.Size(96, 21)
        Me.toDateTextBox.TabIndex = 10188
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Filter = "Excel 2003 File|*.xls|Excel 2007 File|*.xlsb|Excel 2012 File|*.xlsx"
        Me.OpenFileDialog1.Title = "فایل Excel مناسب را وارد نمائید"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.BackColor = System.Drawing.Color.Yellow
        Me.ProgressBar1.ForeColor = System.Drawing.Color.Blue
        Me.ProgressBar1.Location = New System.Drawing.Point(185, 12)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(501, 23)
        Me.ProgressBar1.TabIndex = 10173
        Me.ProgressBar1.Value = 56
        Me.ProgressBar1.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ProgressBar1)
        Me.GroupBox3.Controls.Add(Me.RadioButton1)
        Me.GroupBox3.Controls.Add(Me.btnSend)
        Me.GroupBox3.Controls.Add(Me.btnPause)
        Me.GroupBox3.Controls.Add(Me.RadioButton2)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 60)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(992, 40)
        Me.GroupBox3.TabIndex = 10174
        Me.GroupBox3.TabStop = False
        '
        'frmSMSCartable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(992, 622)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.TreeView2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.tslMain)
        Me.Controls.Add(Me.PictureBox1)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(4, 23)
        Me.Name = "frmSMSCartable"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "ارسال SMS و Pager  "
        Me.tslMain.ResumeLayout(False)
        Me.tslMain.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.DataGridViewDraft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewSend, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewRecive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewDraft As System.Windows.Forms.DataGridView
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents tslMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbAcnAddNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAcnUpdate As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAcnRemove As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbSendToSurvey As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbAcnExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridViewSend As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewRecive As System.Windows.Forms.DataGridView
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents btnFilter As System.Windows.Forms.Button
    Friend WithEvents btnFromDate As System.Windows.Forms.Button
    Friend WithEvents btnToDate As System.Windows.Forms.Button
    Friend WithEvents CheckBoxDate As System.Windows.Forms.CheckBox
    Friend WithEvents toDateTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents fromDateTextBox As System.Windows.Forms.MaskedTextBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents TreeView2 As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripDropDownButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ReciveDataFromExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLastStatus8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15SMS_SendDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLastStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnSMS_SendDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ColumnLastStatus2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
#End Region
End Class
