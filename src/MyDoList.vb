Public Class MyDoList
    Inherits Form
End Class
