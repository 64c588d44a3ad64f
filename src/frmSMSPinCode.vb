''' <summary>
''' Dialog that records which button dismissed it in the public EnterPin flag: OK sets it True,
''' Cancel sets it False, and both then hide the form so the caller can read the flag afterwards.
''' </summary>
Friend Class frmSMSPincode
	Inherits System.Windows.Forms.Form
	
    Public EnterPin As Boolean
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        EnterPin = False
        Me.Hide()
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        EnterPin = True
        Me.Hide()
    End Sub

    Private Sub frmSMSPincode_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
