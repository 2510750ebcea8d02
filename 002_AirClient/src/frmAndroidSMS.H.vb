Imports quameVik.Android
Imports quameVik.CoreFoundation

''' <summary>
''' The SMS page's joins to its host and controls: it follows the phone the host chooses, sends the typed
''' text into the open conversation, and lists a conversation's messages as "&gt;" sent / "&lt;" received.
''' </summary>
Partial Public Class frmAndroidSMS

    Public Overrides Sub SelecteDevice(device As AirDevice)
        MyBase.SelecteDevice(device)
        SelectedDevice(device)
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        If mSmcSMSMessageControl Is Nothing OrElse rtxtSMSMessage.Text.Trim().Length = 0 Then Return
        If mSmcSMSMessageControl.SendNewMessage(rtxtSMSMessage.Text) Then rtxtSMSMessage.Clear()
    End Sub

    Private Sub lstSMSMessage_Format(sender As Object, e As ListControlConvertEventArgs) Handles lstSMSMessage.Format
        Dim sms = DirectCast(e.ListItem, SMSMessage)
        e.Value = String.Format("{0} {1:g}  {2}", If(sms.SMSType = SMSType.Sent, ">", "<"), sms.SendDate, sms.Content)
    End Sub
End Class
