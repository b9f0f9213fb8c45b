Imports System.Reflection

''' <summary>Jobs 2 to 5: update, log in, register an account, main window and menu.</summary>
Public Class LoginTests
    ''' <summary>
    ''' StartStub runs before every test in this class.
    ''' </summary>
    Public Sub New()
        StartStub()
    End Sub

    ''' <summary>
    ''' Control has no PerformClick, so the protected OnClick is invoked to raise Click on the
    ''' custom controls.
    ''' </summary>
    Private Shared Sub Click(ByVal Target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Target, {EventArgs.Empty})
    End Sub

    ''' <summary>Shows a new Login, fills it in and presses its login button; returns the messages.</summary>
    Private Shared Function LogIn(ByVal Form As Login, ByVal UserId As String, ByVal Password As String) As List(Of String)
        Form.Show()
        Form.USERID._ThisTxt = UserId
        Form.PASSWORD._ThisTxt = Password
        ' The result is the messages shown while the login button's click runs.
        Return Messages(Sub() Click(Form.MyBtnList1))
    End Function

    <Fact>
    Public Sub LogInOpensCmdListAsUnpaidAndRemembersThePassword()
        Dim First As New Login
        Dim Said As List(Of String) = LogIn(First, "demo", "demo123")
        Assert.True(WaitFor(Function() DoAss.My.MyProject.Forms.CmdList.Visible))
        Assert.False(First.Visible)
        Assert.Single(Said)
        Assert.StartsWith("您好 demo", Said(0))
        Assert.Contains(vbNewLine, Said(0))
        ' CPRICE starts with a bar, so element 0 is empty, and the rest is suffix, price, price
        ' triples; "|com|6500|6500" splits into 4 parts, 3 after the first.
        Dim Prices As String() = Split(CPRICE, "|")
        Assert.Equal({"com", "6500", "6500"}, Prices.Skip(1).Take(3).ToArray())
        Assert.Equal(0, (Prices.Length - 1) Mod 3)
        Assert.False(SoftBuy)
        ' SeriesNumber.txt beside the program holds the last user id.
        Assert.Equal("demo", IO.File.ReadAllText(IO.Path.Combine(Application.StartupPath, "SeriesNumber.txt")).Trim())
        ' 记住的密码在用户自己的文件夹里
        Dim PassFile As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "CJZPASS.TXT")
        Assert.Equal("demo123", IO.File.ReadAllText(PassFile).Trim())
        ' 下次启动：用户名和记住的密码已填好；取消勾选再登录则清除密码
        Dim Second As New Login
        Second.Show()
        Assert.Equal("demo", Second.USERID._ThisTxt)
        Assert.Equal("demo123", Second.PASSWORD._ThisTxt)
        Click(Second.MyCheckBox1)
        LogIn(Second, "demo", "demo123")
        Dim Third As New Login
        Third.Show()
        Assert.Equal("", Third.PASSWORD._ThisTxt)
        Assert.Equal("", IO.File.ReadAllText(PassFile).Trim())
        ' The default form instances are shared by the tests, so they are hidden before the next
        ' test.
        Third.Hide()
        DoAss.My.MyProject.Forms.CmdList.Hide()
    End Sub

    <Fact>
    Public Sub PaidAccountLogsInWithoutMessageAndWrongOrEmptyInputShowsTheServersMessage()
        Stubs.Store.Accounts("paid3") = New Stubs.Account With {.UserId = "paid3", .Password = "p3", .Paid = True}
        Dim Form As New Login
        Try
            ' The same form is reused: each failure shows one message and leaves it visible.
            Assert.Equal({"密码错误，请重新输入"}, LogIn(Form, "demo", "wrong").ToArray())
            Assert.Equal({"用户名和密码不能为空"}, LogIn(Form, "", "demo123").ToArray())
            Assert.Equal({"用户名不存在"}, LogIn(Form, "nobody3", "x").ToArray())
            Assert.True(Form.Visible)
            ' A paid login shows no message and sets SoftBuy.
            Assert.Empty(LogIn(Form, "paid3", "p3"))
            Assert.False(Form.Visible)
            Assert.True(SoftBuy)
            Assert.StartsWith("|com|6500|6500|", CPRICE)
        Finally
            SoftBuy = False
            DoAss.My.MyProject.Forms.CmdList.Hide()
        End Try
    End Sub

    <Fact>
    Public Sub RegistrationPageAddsAnAccountAndItsLinkBackReturnsToLogin()
        ' MyBtnList2 on the default Login instance opens RegUser.
        Click(DoAss.My.MyProject.Forms.Login.MyBtnList2)
        Dim Reg As RegUser = DoAss.My.MyProject.Forms.RegUser
        Assert.True(WaitFor(Function() Reg.Visible))
        Dim Url As String = "http://client-portal.example/cilent120501/clientreg.asp"
        Dim Reply As String
        Using Client As New Net.WebClient
            Client.Headers("Content-Type") = "application/x-www-form-urlencoded"
            ' The form post registers reg3 as the page's form would, and the reply is decoded as
            ' GB2312.
            Reply = Text.Encoding.GetEncoding("GB2312").GetString(Client.UploadData(Url, Text.Encoding.ASCII.GetBytes("userid=reg3&password=r3&password2=r3")))
        End Using
        ' This captures the first link whose href holds checkuser_Cli and a '#'.
        Dim Back As String = Text.RegularExpressions.Regex.Match(Reply, "href=""([^""]*checkuser_Cli[^""]*#[^""]*)""").Groups(1).Value
        Dim Navigating As New WebBrowserNavigatingEventArgs(New Uri(Back), "")
        ' Following that link must cancel the browser's navigation and bring Login back in place
        ' of RegUser.
        GetType(WebBrowser).GetMethod("OnNavigating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Reg.WebBrowser1, {Navigating})
        Assert.True(Navigating.Cancel)
        Assert.True(WaitFor(Function() DoAss.My.MyProject.Forms.Login.Visible AndAlso Not Reg.Visible))
        LogIn(DoAss.My.MyProject.Forms.Login, "reg3", "r3")
        Assert.True(WaitFor(Function() DoAss.My.MyProject.Forms.CmdList.Visible))
        Assert.Equal("reg3", CUSER)
        DoAss.My.MyProject.Forms.CmdList.Hide()
    End Sub

    <Fact>
    Public Sub MenuButtonsSwitchScreensAndStatusStripShowsTheAccount()
        ' The strip's page is fixed when CmdList first loads: start from a new CmdList.
        DoAss.My.MyProject.Forms.CmdList = Nothing
        LogIn(New Login, "demo", "demo123")
        Dim Main As CmdList = DoAss.My.MyProject.Forms.CmdList
        Assert.True(WaitFor(Function() Main.Visible))
        Dim Strip As BotWebbrowser = Main.Controls.OfType(Of BotWebbrowser)().Single()
        ' The page at the strip's URL must show the account.
        Assert.Contains("用户：", New GetHtml().GetHTML(Strip._GetUrl, "GB2312"))
        Click(Main.Controls.OfType(Of myVscrollX)().Single().MyBtnList11)
        Assert.True(WaitFor(Function() DoAss.My.MyProject.Forms.MyInFo.Visible))
        Assert.False(Main.Visible)
        ' MyBtnList11 sets NowBtnId to 10, and going back sets it to 0.
        Assert.Equal(10, NowBtnId)
        Click(DoAss.My.MyProject.Forms.MyInFo.Controls.OfType(Of myVscrollX)().Single().MyBtnList1)
        Assert.True(WaitFor(Function() Main.Visible AndAlso Not DoAss.My.MyProject.Forms.MyInFo.Visible))
        Assert.Equal(0, NowBtnId)
        Main.Hide()
    End Sub

    <Fact>
    Public Sub RaisedVersionDownloadsBothFilesAndStartsUpdate()
        Stubs.Store.Settings("version") = "12072702"
        Try
            Dim Running As Process = Nothing
            Dim Folder As String = StartCopy(Running)
            ' A copy that has not exited within the limit is killed.
            If Not WaitFor(Function() Running.HasExited, 60) Then Running.Kill()
            ' The manifest carries the new version, update.exe is downloaded, and update.log shows
            ' that the update was started.
            Assert.Contains("12072702", IO.File.ReadAllText(IO.Path.Combine(Folder, "域名助理.exe.manifest"), Text.Encoding.GetEncoding("GB2312")))
            Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "update.exe")))
            Assert.True(WaitFor(Function() IO.File.Exists(IO.Path.Combine(Folder, "update.log")), 20))
        Finally
            Stubs.Store.Settings("version") = "12072701"
        End Try
    End Sub

    <Fact>
    Public Sub PasswordBoxWithoutBackgroundPictureStillHidesItsText()
        Dim Holder As New Form
        Dim Box As New MyInputBox With {._IsPassword = True}
        Holder.Controls.Add(Box)
        Holder.Show()
        ' Without a background picture, the box must still mask its input with '*'.
        Assert.Equal("*"c, Box.MyBoxName.PasswordChar)
        Holder.Close()
    End Sub

    <Fact>
    Public Sub FailedDownloadStartsNoUpdate()
        Stubs.Store.Settings("version") = "12072702"
        Dim Running As Process = Nothing
        Try
            Dim Folder As String = StartCopy(Running)
            ' A folder in the manifest's place: its download fails.
            IO.Directory.CreateDirectory(IO.Path.Combine(Folder, "域名助理.exe.manifest"))
            ' With the download failed, update.exe never appears and the copy keeps running, so
            ' Finally kills it.
            Assert.False(WaitFor(Function() IO.File.Exists(IO.Path.Combine(Folder, "update.exe")), 30))
            Assert.False(Running.HasExited)
        Finally
            Running.Kill()
            Stubs.Store.Settings("version") = "12072701"
        End Try
    End Sub
End Class
