' Storage-location picker dialog: loading fills the store list with three choices, and both
' buttons simply close the form.
Option Strict Off
Option Explicit On
Friend Class FrmSMSRecvConfig
    Inherits System.Windows.Forms.Form

    Private Sub CancelButton_Renamed_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles CancelButton_Renamed.Click
        Me.Close()
    End Sub

    Private Sub RecvConfig_Load(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles MyBase.Load

        comboStore.Items.Add("SM - SIM Memory")
        comboStore.Items.Add("ME - Device Memory")
        comboStore.Items.Add("MT - SIM & Device Memory")
        ' Preselecting index 0 means the list always opens with SIM memory chosen rather than with
        ' no selection.
        comboStore.SelectedIndex = 0

    End Sub

    Private Sub OKButton_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles OKButton.Click

        Me.Close()

    End Sub
End Class
