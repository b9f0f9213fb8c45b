''' <summary>
''' Shows a page for the current user in an embedded browser, with a loading panel over it while the
''' page loads. The address is built once per form instance from CUSER and MD5X of CPASS. Navigation
''' happens on load and again on every activation. Progress events show the panel with a percentage,
''' and DocumentCompleted swaps the panel for the browser.
''' </summary>
Public Class MyInFo
    Private myLeftBtnS As New ArrayList
    Dim MyLeftBtn As Label
    ''' <summary>
    ''' Evaluated when the form is constructed, so later changes to CUSER or CPASS take effect only
    ''' in a new instance.
    ''' </summary>
    Protected Friend ThisUrl As String = "http://portal.example/cilent120501/myinfo.asp?userid=" & CUSER & "&password=" & MD5X(CPASS, 32)
    Private Sub MyInFo_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.WebBrowser1.Navigate(ThisUrl)
    End Sub
    Private Sub MyInFo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFormSet As New FormSet()
        myFormSet.myFormSet(Me)
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        ' Leaves a 60-pixel band above and a 270-pixel column to the left with 20-pixel margins,
        ' and the anchors keep those margins on resize.
        With WebBrowser1
            .Top = 60
            .Height = Me.Height - 80
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
        End With
        Me.WebBrowser1.Navigate(ThisUrl)
        ' Centres the panel over an area shifted 128 pixels right, e.g. form width 1000 and panel
        ' width 200 give (1000+256-200)/2 = 528.
        Loading1.Left = (Me.Width + 256 - Loading1.Width) / 2
        Loading1.Top = (Me.Height - Loading1.Height) / 2
    End Sub
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        WebBrowser1.Visible = True
        Loading1.Visible = False
    End Sub
    Private Sub MyInFo_ResizeEnd(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ResizeEnd
        Loading1.Left = (Me.Width + 256 - Loading1.Width) / 2
        Loading1.Top = (Me.Height - Loading1.Height) / 2
    End Sub

    Private Sub WebBrowser1_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser1.ProgressChanged
        Loading1.Visible = True
        ' Both counts must be positive, which avoids dividing by zero, e.g. 30 of 120 shows 25.
        If e.CurrentProgress > 0 And e.MaximumProgress > 0 Then
            Loading1._LoadInfo = "正在加载中，已完成" & CInt(e.CurrentProgress * 100 / e.MaximumProgress) & "%， 请等待"
        ElseIf WebBrowser1.ReadyState = WebBrowserReadyState.Complete Then
            ' Zero counts that arrive after the browser has finished hide the panel the same way
            ' DocumentCompleted does.
            WebBrowser1.Visible = True
            Loading1.Visible = False

        End If
    End Sub
End Class
