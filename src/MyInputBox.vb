''' <summary>
''' An input form drawn on a background image, whose text box stays hidden until the user clicks the
''' form or the box gets focus. InputTxt holds the entered text: TextChanged copies the box into it,
''' and every visibility change copies it back into the box. Set _IsPassword and _ThisBgPic before
''' the form loads, since Load reads them only once.
''' </summary>
Public Class MyInputBox
    Private BgPic As Bitmap
    Private InputTxt As String
    Private IsPassword As Boolean
    Public Property _ThisTxt() As String
        Get
            Return InputTxt
        End Get
        Set(ByVal value As String)
            InputTxt = value
        End Set
    End Property
    Public Property _IsPassword() As Boolean
        Get
            Return IsPassword
        End Get
        Set(ByVal value As Boolean)
            IsPassword = value
        End Set
    End Property
    Public Property _ThisBgPic() As Bitmap
        Get
            Return BgPic
        End Get
        Set(ByVal value As Bitmap)
            BgPic = value
        End Set
    End Property
    Private Sub MyInputBox_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        MyBoxName.Visible = False
        If IsPassword Then
            Me.MyBoxName.PasswordChar = "*"
        End If
        Try
            ' A copy of BgPic becomes the background and sets the form size. If BgPic is Nothing,
            ' the exception is swallowed and the form keeps its designed size.
            Me.BackgroundImage = New Bitmap(BgPic)
            Me.Width = BgPic.Width
            Me.Height = BgPic.Height

        Catch ex As Exception

        End Try

    End Sub
    Private Sub MyInputBox_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        MyBoxName.Visible = True
        MyBoxName.Focus()
    End Sub

    Private Sub MyBoxName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBoxName.GotFocus
        MyBoxName.Visible = True
        MyBoxName.Focus()
    End Sub

    Private Sub MyBoxName_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBoxName.LostFocus
        ' Only an empty entry hides the box again, so typed text stays visible after focus leaves.
        If Me.InputTxt = "" Then
            MyBoxName.Visible = False
        End If
    End Sub

    Private Sub MyBoxName_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBoxName.TextChanged
        InputTxt = MyBoxName.Text
    End Sub

    Private Sub MyBoxName_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBoxName.VisibleChanged
        ' Restores the stored text whenever the box is shown, so text given through _ThisTxt
        ' appears on first display.
        MyBoxName.Text = InputTxt
    End Sub
End Class
