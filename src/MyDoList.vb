''' <summary>
''' 我的域名: MyInFo's screen showing the account's domain list page of the portal.
''' </summary>
Public Class MyDoList
    Inherits MyInFo
    Public Sub New()
        Me.Name = "MyDoList"
        Me.Text = "我的域名"
        ThisUrl = "http://portal.example/cilent120501/mydolist.asp?userid=" & CUSER & "&password=" & MD5X(CPASS, 32)
    End Sub
End Class
