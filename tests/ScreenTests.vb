Imports System.Reflection

''' <summary>
''' The five screens of the menu's buttons 8, 9, 12, 13 and 14, each reached from the main window
''' by its menu button, for the logged-in account issue10.
''' </summary>
Public Class ScreenTests
    ''' <summary>
    ''' My.Forms hands out one default instance per form, so the screens here are shared by every
    ''' test in the class.
    ''' </summary>
    Private Forms As DoAss.My.MyProject.MyForms = DoAss.My.MyProject.Forms

    Public Sub New()
        StartStub()
        ' Under the store's lock the account is made only once and kept for later tests. Its
        ' balance of 43500 units shows as 435.00 on the bill.
        SyncLock Stubs.Store.Lock
            If Not Stubs.Store.Accounts.ContainsKey("issue10") Then
                Dim Acc As New Stubs.Account With {.UserId = "issue10", .Password = "pass10", .Balance = 43500}
                Acc.Domains.Add("myown10.com")
                Acc.Bill.Add("注册 myown10.com -65.00")
                Stubs.Store.Accounts("issue10") = Acc
            End If
        End SyncLock
        CUSER = "issue10"
        CPASS = "pass10"
    End Sub

    ''' <summary>Clicks menu button Number on From and waits for To to show in its place.</summary>
    Private Sub Switch(ByVal From As Form, ByVal Number As Integer, ByVal [To] As Form)
        From.Show()
        ' The menu is the first myVscrollX on the form; its buttons are named MyBtnList plus the
        ' number.
        Dim Menu As myVscrollX = From.Controls.OfType(Of myVscrollX)().First()
        Dim Button As Control = Menu.Panel1.Controls("MyBtnList" & Number)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Button, {EventArgs.Empty})
        Assert.True(WaitFor(Function() [To].Visible AndAlso Not From.Visible, 10))
        ' NowBtnId is zero-based: button 12 leaves 11.
        Assert.Equal(Number - 1, NowBtnId)
    End Sub

    ''' <summary>The page the screen navigates to, fetched from the stand-in.</summary>
    Private Function Page(ByVal Screen As MyInFo) As String
        Using Client As New Net.WebClient
            ' The page bytes are decoded as GB2312 before text checks.
            Return Stubs.StubServer.GB2312.GetString(Client.DownloadData(Screen.ThisUrl))
        End Using
    End Function

    ''' <summary>The file a click saved into Folder under the start folder, and its text.</summary>
    Private Function SavedFile(ByVal Folder As String, ByVal Click As Action, ByVal Done As Func(Of Boolean)) As String
        Dim Path As String = IO.Path.Combine(Application.StartupPath, Folder)
        IO.Directory.CreateDirectory(Path)
        ' Files already present are listed first, so the saved file is the single one added by the
        ' click.
        Dim Before As String() = IO.Directory.GetFiles(Path)
        Click()
        Assert.True(WaitFor(Done, 30))
        Dim Made As String = IO.Directory.GetFiles(Path).Except(Before).Single()
        ' The saved file's name must be 18 digits followed by .txt.
        Assert.Matches("^\d{18}\.txt$", IO.Path.GetFileName(Made))
        SavedFile = IO.File.ReadAllText(Made)
        ' The file is deleted after reading, so a later run again finds exactly one new file.
        IO.File.Delete(Made)
    End Function

    <Fact>
    Public Sub MyBillShowsTheAccountsBill()
        Switch(Forms.CmdList, 12, Forms.MyBill)
        ' The URL carries the password as MD5X of "pass10" with length 32, not in plain text.
        Assert.Contains("mybill.asp?userid=issue10&password=" & MD5X("pass10", 32), Forms.MyBill.ThisUrl)
        Dim Html As String = Page(Forms.MyBill)
        Assert.Contains("435.00", Html)
        Assert.Contains("注册 myown10.com -65.00", Html)
    End Sub

    <Fact>
    Public Sub MyDoListShowsTheAccountsDomains()
        ' From MyBill: the menu tells the two MyInFo screens apart by Name.
        Switch(Forms.CmdList, 12, Forms.MyBill)
        Switch(Forms.MyBill, 13, Forms.MyDoList)
        Dim Html As String = Page(Forms.MyDoList)
        Assert.Contains("我的域名", Html)
        Assert.Contains("<li>myown10.com</li>", Html)
    End Sub

    <Fact>
    Public Sub SendMailShowsTheMailFormOfTheAccount()
        Switch(Forms.CmdList, 13, Forms.MyDoList)
        Switch(Forms.MyDoList, 14, Forms.SendMail)
        Dim Html As String = Page(Forms.SendMail)
        Assert.Contains("sendmail.asp?userid=issue10&password=" & MD5X("pass10", 32), Html)
        Assert.Contains("<textarea name=""content"">", Html)
    End Sub

    <Fact>
    Public Sub ReadyDelShowsAndSavesThePendingDeleteNames()
        Dim Screen As ReadyDel = Forms.ReadyDel
        Switch(Forms.CmdList, 8, Screen)
        ' The save is awaited until DelList has at least one item.
        Dim Saved As String = SavedFile("每日下载待删除域名", Sub() Screen.Button1.PerformClick(), Function() Screen.DelList.Items.Count > 0)
        Assert.Contains("laoyu.cn", Screen.DelList.Items.Cast(Of String))
        Assert.DoesNotContain("163.com", Screen.DelList.Items.Cast(Of String))
        ' The file holds the list's items joined by CRLF; surrounding whitespace is trimmed before
        ' the compare.
        Assert.Equal(String.Join(vbCrLf, Screen.DelList.Items.Cast(Of String)), Saved.Trim())
    End Sub

    <Fact>
    Public Sub OverDelListsAndSavesTheFreeExpiredNames()
        Dim Screen As OverDel = Forms.OverDel
        Switch(Forms.CmdList, 9, Screen)
        ' Here the run counts as finished once Button1 is enabled again.
        Dim Saved As String = SavedFile("过期捡漏未注册域名", Sub() Screen.Button1.PerformClick(), Function() Screen.Button1.Enabled)
        Dim Free As String() = Screen.NoDoList.Items.Cast(Of String).ToArray()
        ' expired.txt's names have left the registry; guoqi.com is expired but still registered.
        Assert.Subset(New HashSet(Of String)(Free), New HashSet(Of String) From {"jianlou2025.com", "guoqijianlou.net", "jianlou88.cn"})
        Assert.DoesNotContain("guoqi.com", Free)
        ' guoqi.com is still checked and shown in the grid, even though it is kept off the free
        ' list.
        Assert.Contains("guoqi.com", Screen.DataGridView2.Rows.Cast(Of DataGridViewRow).Select(Function(R) CStr(R.Cells(1).Value)))
        Assert.Equal(String.Join(vbCrLf, Free), Saved.Trim())
    End Sub
End Class
