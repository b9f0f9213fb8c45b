''' <summary>
''' Status strip at the bottom of each screen: shows the page _GetUrl.
''' </summary>
Public Class BotWebbrowser
    Inherits UserControl
    Private StatusPage As New WebBrowser
    Private PageUrl As String = ""

    Public Sub New()
        StatusPage.Dock = DockStyle.Fill
        StatusPage.ScrollBarsEnabled = False
        Me.Controls.Add(StatusPage)
    End Sub
    Public Property _GetUrl() As String
        Get
            Return PageUrl
        End Get
        Set(ByVal value As String)
            PageUrl = value
            StatusPage.Navigate(value)
        End Set
    End Property
End Class
