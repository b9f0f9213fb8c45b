''' <summary>
''' 过期捡漏未注册域名: the expired names from the service ("|name|name…") are checked by whois on
''' worker threads; the free ones are listed and saved into 过期捡漏未注册域名 under a TIMEFILE() name.
''' </summary>
Public Class OverDel
    Dim myDoCmd As New domain
    Dim MyTh(4) As System.Threading.Thread
    Dim DoListArr As Array
    ''' <summary>Rows claimed and rows finished by the workers; both count up to the list's length.</summary>
    Dim DCount As Integer = 0
    Dim DoneCount As Integer = 0
    Public Delegate Sub DelegateHandler(ByVal str As String)
    Private Sub OverDel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFormSet As New FormSet
        myFormSet.myFormSet(Me)
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        With BodyBox
            .Top = 60
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        End With
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim MyUrl As String = "http://domainhost.example/softcilent/deldomain.asp?action=overdel&userid=" & CUSER & "&password=" & CPASS
        Dim MyGetHtml As New GetHtml
        Dim MyHtml As String = MyGetHtml.GetHTML(MyUrl, "GB2312")
        If Strings.Left(MyHtml, 6) = "NOHTML" Then
            Label1.Text = "获取过期域名失败，请稍后再试"
            Exit Sub
        End If
        DataGridView2.Rows.Clear()
        NoDoList.Items.Clear()
        ' 列表从下标1开始：序号 = 下标 - 1
        DoListArr = Split(MyHtml, "|")
        For i As Integer = 1 To UBound(DoListArr)
            DataGridView2.Rows.Add(i, DoListArr(i), "等待查询", "未知")
        Next
        If UBound(DoListArr) < 1 Then
            Label1.Text = "今日没有过期域名"
            Exit Sub
        End If
        DCount = 0
        DoneCount = 0
        Button1.Enabled = False
        Label1.Text = "共" & UBound(DoListArr) & "个过期域名，正在查询"
        For D As Integer = 0 To 4
            MyTh(D) = New System.Threading.Thread(AddressOf TsoDomain)
            MyTh(D).Start()
        Next
    End Sub
    ''' <summary>
    ''' Worker loop: claims the next row, checks it with DoMainIsReg ("no" when free) and hands
    ''' "rowIndex|result" to the UI thread.
    ''' </summary>
    Private Sub TsoDomain()
        While True
            Dim NumDo As Integer = Threading.Interlocked.Increment(DCount) - 1
            If NumDo >= UBound(DoListArr) Then Exit While
            Dim DoCmd As String = myDoCmd.DoMainIsReg(DoListArr(NumDo + 1))
            Dim GridViewCmd2_V As New DelegateHandler(AddressOf GridViewCmd2)
            Me.Invoke(GridViewCmd2_V, NumDo & "|" & DoCmd)
        End While
    End Sub
    Private Sub GridViewCmd2(ByVal Dnall As String)
        Dim DomainArr As Array = Split(Dnall, "|")
        Dim Do_Nums As Integer = DomainArr(0)
        DataGridView2.Rows(Do_Nums).Cells(2).Value = "查询结束"
        If DomainArr(1) = "no" Then
            DataGridView2.Rows(Do_Nums).Cells(3).Value = "未被注册"
            DataGridView2.Rows(Do_Nums).Cells(3).Style.ForeColor = Color.Blue
            NoDoList.Items.Add(DataGridView2.Rows(Do_Nums).Cells(1).Value)
        Else
            DataGridView2.Rows(Do_Nums).Cells(3).Value = "已被注册"
        End If
        DoneCount = DoneCount + 1
        If DoneCount = UBound(DoListArr) Then SaveList()
    End Sub
    ''' <summary>Every row is checked: the free names go to the folder, one a line.</summary>
    Private Sub SaveList()
        Dim SaveToPath As String = Application.StartupPath & "\过期捡漏未注册域名\" & TIMEFILE()
        writetext(SaveToPath, 2, String.Join(vbCrLf, NoDoList.Items.Cast(Of String)))
        Label1.Text = "共" & NoDoList.Items.Count & "个未注册，已保存到：" & SaveToPath
        Button1.Enabled = True
    End Sub
End Class
