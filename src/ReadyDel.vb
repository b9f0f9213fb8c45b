Public Class ReadyDel
    Inherits Form
End Class
