''' <summary>
''' 我的账单: MyInFo's screen showing the account's bill page of the portal.
''' </summary>
Public Class MyBill
    Inherits MyInFo
    Public Sub New()
        Me.Name = "MyBill"
        Me.Text = "我的账单"
        ThisUrl = "http://portal.example/cilent120501/mybill.asp?userid=" & CUSER & "&password=" & MD5X(CPASS, 32)
    End Sub
End Class
