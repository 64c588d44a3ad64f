''' <summary>
''' Dialog whose OK and Cancel buttons both only hide the form, leaving nothing set that tells a
''' caller which was pressed.
''' </summary>
Friend Class frmSMSMSendConfig
	Inherits System.Windows.Forms.Form
	
    Private Sub CancelButton_Renamed_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CancelButton_Renamed.Click
        Me.Hide()
    End Sub

    Private Sub OKButton_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OKButton.Click
        Me.Hide()
    End Sub
End Class
