''' <summary>
''' Order box of a free domain name.
''' </summary>
Public Class NoRegDoBox
    Inherits UserControl
    Public _DomainInfo As String = ""
    Public _DomainPrice As String = ""
    Public _NewPrice As Double = 0
    Public _RePrice As Double = 0
    Public _ThisDomain As String = ""

    Public Property _Vistable() As Boolean
        Get
            Return Me.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.Visible = value
        End Set
    End Property
End Class
