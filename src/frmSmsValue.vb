' Dialog that queues one text message: OK may check access, hands the trimmed numbers and text to
' the SMS manager and returns OK, while Cancel returns Cancel.
Option Strict Off
Option Explicit On

Public Class frmSmsValue

    Dim smsManager As New clsSMS

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' The access check for permission 148 runs only when this configuration call returns True;
        ' otherwise the message is queued without any check.
        If ClsPublic.FillBaseConfig(1, 0, 1, clsPublics.baseConfigEnum.BC_Check) Then
            If Not ClsGenrals.CheckUserAccessFrom(PUBUser.UserID, 148) Then
                MsgBox("شما به سیستم پیام کوتاه دسترسی ندارید!", MsgBoxStyle.Information, "")
                Exit Sub
            End If
        End If
        smsManager.AddToSmsList(NumbersTextBox.Text.Trim, SmsTextTextBox.Text.Trim, 0, ClsPublic.FarsiCHDateLong(" "), PUBUser.User_CustomerID, Today, 0, "", 0, 0, 0, 0, 0, 0)
        DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

End Class
