''' <summary>
''' 发送邮件: MyInFo's screen showing the portal's page for writing to the service.
''' </summary>
Public Class SendMail
    Inherits MyInFo
    Public Sub New()
        Me.Name = "SendMail"
        Me.Text = "发送邮件"
        ThisUrl = "http://portal.example/cilent120501/sendmail.asp?userid=" & CUSER & "&password=" & MD5X(CPASS, 32)
    End Sub
End Class
