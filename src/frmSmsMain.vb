Partial Class frmSmsMain

    ''' <summary>
    ''' Starts as an empty string, not Nothing.
    ''' </summary>
    Public MobileNo As String = ""

	''' <summary>
	''' Controls exist only after InitializeComponent has run here.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub

End Class
