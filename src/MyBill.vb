Public Class MyBill
    Inherits Form
End Class
