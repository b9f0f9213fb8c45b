Public Class OverDel
    Inherits Form
End Class
