<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmSMSMSendConfig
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
    Public WithEvents checkReport As System.Windows.Forms.CheckBox
    Public WithEvents checkFlash As System.Windows.Forms.CheckBox
    Public WithEvents checkMultipart As System.Windows.Forms.CheckBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents CancelButton_Renamed As System.Windows.Forms.Button
    Public WithEvents OKButton As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer. 
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Frame1 = New System.Windows.Forms.GroupBox()
        Me.checkReport = New System.Windows.Forms.CheckBox()
        Me.checkFlash = New System.Windows.Forms.CheckBox()
        Me.checkMultipart = New System.Windows.Forms.CheckBox()
        Me.CancelButton_Renamed = New System.Windows.Forms.Button()
        Me.OKButton = New System.Windows.Forms.Button()
        Me.Frame1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Frame1
        '
        Me.Frame1.BackColor = System.Drawing.SystemColors.Control
        Me.Frame1.Controls.Add(Me.checkReport)
        Me.Frame1.Controls.Add(Me.checkFlash)
        Me.Frame1.Controls.Add(Me.checkMultipart)
        Me.Frame1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Frame1.Location = New System.Drawing.Point(0, 0)
        Me.Frame1.Name = "Frame1"
        Me.Frame1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Frame1.Size = New System.Drawing.Size(233, 105)
        Me.Frame1.TabIndex = 2
        Me.Frame1.TabStop = False
        Me.Frame1.Text = "تنظیمات پیشرفته ارسال ..."
        '
        'checkReport
        '
        Me.checkReport.BackColor = System.Drawing.SystemColors.Control
        Me.checkReport.Cursor = System.Windows.Forms.Cursors.Default
        Me.checkReport.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.checkReport.ForeColor = System.Drawing.SystemColors.ControlText
        Me.checkReport.Location = New System.Drawing.Point(24, 72)
        Me.checkReport.Name = "checkReport"
        Me.checkReport.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.checkReport.Size = New System.Drawing.Size(137, 17)
        Me.checkReport.TabIndex = 5
        Me.checkReport.Text = "Request &delivery report"
        Me.checkReport.UseVisualStyleBackColor = False
        '
        'checkFlash
        '
        Me.checkFlash.BackColor = System.Drawing.SystemColors.Control
        Me.checkFlash.Cursor = System.Windows.Forms.Cursors.Default
        Me.checkFlash.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.checkFlash.ForeColor = System.Drawing.SystemColors.ControlText
        Me.checkFlash.Location = New System.Drawing.Point(24, 48)
        Me.checkFlash.Name = "checkFlash"
        Me.checkFlash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.checkFlash.Size = New System.Drawing.Size(153, 16)
        Me.checkFlash.TabIndex = 4
        Me.checkFlash.Text = "&Immediate Display"
        Me.checkFlash.UseVisualStyleBackColor = False
        '
        'checkMultipart
        '
        Me.checkMultipart.BackColor = System.Drawing.SystemColors.Control
        Me.checkMultipart.Cursor = System.Windows.Forms.Cursors.Default
        Me.checkMultipart.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.checkMultipart.ForeColor = System.Drawing.SystemColors.ControlText
        Me.checkMultipart.Location = New System.Drawing.Point(24, 24)
        Me.checkMultipart.Name = "checkMultipart"
        Me.checkMultipart.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.checkMultipart.Size = New System.Drawing.Size(161, 17)
        Me.checkMultipart.TabIndex = 3
        Me.checkMultipart.Text = "Allow &multipart messages"
        Me.checkMultipart.UseVisualStyleBackColor = False
        '
        'CancelButton_Renamed
        '
        Me.CancelButton_Renamed.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton_Renamed.Cursor = System.Windows.Forms.Cursors.Default
        Me.CancelButton_Renamed.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CancelButton_Renamed.ForeColor = System.Drawing.SystemColors.ControlText
        Me.CancelButton_Renamed.Location = New System.Drawing.Point(7, 112)
        Me.CancelButton_Renamed.Name = "CancelButton_Renamed"
        Me.CancelButton_Renamed.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.CancelButton_Renamed.Size = New System.Drawing.Size(81, 25)
        Me.CancelButton_Renamed.TabIndex = 1
        Me.CancelButton_Renamed.Text = "انصراف"
        Me.CancelButton_Renamed.UseVisualStyleBackColor = False
        '
        'OKButton
        '
        Me.OKButton.BackColor = System.Drawing.SystemColors.Control
        Me.OKButton.Cursor = System.Windows.Forms.Cursors.Default
        Me.OKButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.OKButton.ForeColor = System.Drawing.SystemColors.ControlText
        Me.OKButton.Location = New System.Drawing.Point(94, 112)
        Me.OKButton.Name = "OKButton"
        Me.OKButton.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.OKButton.Size = New System.Drawing.Size(99, 25)
        Me.OKButton.TabIndex = 0
        Me.OKButton.Text = "تایید"
        Me.OKButton.UseVisualStyleBackColor = False
        '
        'frmSMSMSendConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(237, 142)
        Me.Controls.Add(Me.Frame1)
        Me.Controls.Add(Me.CancelButton_Renamed)
        Me.Controls.Add(Me.OKButton)
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(178, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(184, 250)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSMSMSendConfig"
        Me.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "اختیارات"
        Me.Frame1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
#End Region
End Class
