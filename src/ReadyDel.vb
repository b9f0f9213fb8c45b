''' <summary>
''' 每日下载待删除域名: today's list of names pending deletion, downloaded from the service as
''' "|name|name…", shown and saved into 每日下载待删除域名 under a TIMEFILE() name.
''' </summary>
Public Class ReadyDel
    Private Sub ReadyDel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFormSet As New FormSet
        myFormSet.myFormSet(Me)
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        With BodyBox
            .Top = 60
            ' The box starts 60 below the top and 270 from the left. Anchoring it to all four
            ' sides keeps those margins as the form is resized.
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        End With
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim MyUrl As String = "http://domainhost.example/softcilent/deldomain.asp?action=readydel&userid=" & CUSER & "&password=" & CPASS
        Dim MyGetHtml As New GetHtml
        Dim MyHtml As String = MyGetHtml.GetHTML(MyUrl, "GB2312")
        ' A text that starts with NOHTML counts as a failed download. The list keeps its old names
        ' and nothing is saved.
        If Strings.Left(MyHtml, 6) = "NOHTML" Then
            Label1.Text = "下载失败，请稍后再试"
            Exit Sub
        End If
        DelList.Items.Clear()
        Dim DoListArr As Array = Split(MyHtml, "|")
        ' The answer starts with "|", so element 0 is the empty text before it and names begin at
        ' index 1. An answer with no "|" adds nothing, and writetext is still called with an empty
        ' text.
        For i As Integer = 1 To UBound(DoListArr)
            DelList.Items.Add(DoListArr(i))
        Next
        ' 每行一个域名
        Dim SaveToPath As String = Application.StartupPath & "\每日下载待删除域名\" & TIMEFILE()
        writetext(SaveToPath, 2, String.Join(vbCrLf, DelList.Items.Cast(Of String)))
        Label1.Text = "共" & DelList.Items.Count & "个，已保存到：" & SaveToPath
    End Sub
End Class
