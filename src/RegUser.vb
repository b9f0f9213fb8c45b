''' <summary>
''' A form that hosts a WebBrowser, with Loading1 centered over it as a progress overlay. Progress
''' events update the overlay's text, and a finished load hides the overlay and shows the browser.
''' Navigating intercepts URLs containing "checkuser_Cli" and cancels them: one with a '#' switches
''' to Login through ShowHideForm, and other http/https ones open in the external handler.
''' </summary>
Public Class RegUser
    Dim myLeftBtnS As New ArrayList
    Dim MyLeftBtn As Label
    Private Sub RegUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Mymodule As New Module1.FormSet
        Mymodule.myFormSet(Me)
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea


        With Me.WebBrowser1
            .Top = 53
            .Left = 11
            ' Leaves a 53-pixel band at the top and 11-pixel margins, measured from the form's
            ' outer Height and Width.
            .Height = Me.Height - 53 - 11
            .Width = Me.Width - 22
        End With

        ' "/" gives a Double that rounds to even on assignment, so (500-101)/2 = 199.5 becomes
        ' 200.
        Loading1.Left = (Me.Width - Loading1.Width) / 2
        Loading1.Top = (Me.Height - Loading1.Height) / 2
    End Sub

    Private Sub MinBtn_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MaxBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub CloseBtn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Me.WebBrowser1.Visible = True
        Loading1.Visible = False
    End Sub

    Private Sub RegUser_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ResizeEnd
        Loading1.Left = (Me.Width - Loading1.Width) / 2
        Loading1.Top = (Me.Height - Loading1.Height) / 2
    End Sub
    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        Dim uri As String = e.Url.ToString

        ' InStr is 1-based and returns 0 when the text is absent, so a match must begin after
        ' position 10.
        If (InStr(uri, "checkuser_Cli") > 10) Then
            If (InStr(uri, "#") > 10) Then
                ShowHideForm(Me, Login)
            ElseIf e.Url.Scheme = System.Uri.UriSchemeHttp OrElse e.Url.Scheme = System.Uri.UriSchemeHttps Then

                Process.Start(uri)
            End If
            ' Cancels in every branch, including URLs with neither '#' nor an http/https scheme,
            ' which go nowhere.
            e.Cancel = True
        End If

    End Sub

    Private Sub WebBrowser1_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser1.ProgressChanged
        Loading1.Visible = True
        ' Both counts must be positive, which avoids dividing by zero; 30 of 120 shows 25%.
        If e.CurrentProgress > 0 And e.MaximumProgress > 0 Then
            Loading1._LoadInfo = "正在加载中，已完成" & CInt(e.CurrentProgress * 100 / e.MaximumProgress) & "%， 请等待"
        Else

            If (WebBrowser1.ReadyState = WebBrowserReadyState.Complete) Then
                WebBrowser1.Visible = True
                Loading1.Visible = False
            End If
        End If


    End Sub
End Class
