Public Class SendMail
    Inherits Form
End Class
