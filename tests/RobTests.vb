Imports System.Reflection

''' <summary>The rob list (RobDomain) with the stand-in's rob service, balance and registration.</summary>
Public Class RobTests
    Public Sub New()
        StartStub()
    End Sub

    Private Function Open(ByVal Acc As Stubs.Account, ByVal ParamArray Names As String()) As RobDomain
        ' The names go onto the account's RobList before the form opens, so they are part of the
        ' list the form loads.
        Acc.RobList.AddRange(Names)
        Dim Rob As New RobDomain
        Rob.Show()
        ' OnActivated is raised by hand; the wait below expects the rows to appear after it.
        Activate(Rob)
        ' Open waits for one row per name, each with state 查询结束. On failure, the message lists
        ' each row's name, state and whois state.
        Assert.True(WaitFor(Function() Rob.DataGridView2.Rows.Count = Names.Length AndAlso Rows(Rob).All(Function(R) CStr(R.Cells(2).Value) = "查询结束"), 30), String.Join(";", Rows(Rob).Select(Function(R) CStr(R.Cells(1).Value) & "," & CStr(R.Cells(2).Value) & "," & CStr(R.Cells(3).Value))))
        Return Rob
    End Function

    ''' <summary>Xvfb has no window manager to activate a window; the test does what it would.</summary>
    Private Sub Activate(ByVal Rob As RobDomain)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Rob, {EventArgs.Empty})
    End Sub

    Private Function Rows(ByVal Rob As RobDomain) As IEnumerable(Of DataGridViewRow)
        Return Rob.DataGridView2.Rows.Cast(Of DataGridViewRow)()
    End Function

    Private Function Names(ByVal Rob As RobDomain) As String
        ' Names are joined with spaces in grid order, so row order is part of every comparison.
        Return String.Join(" ", Rows(Rob).Select(Function(R) CStr(R.Cells(1).Value)))
    End Function

    <Fact>
    Public Sub OpeningListsTheNamesWithTheirWhoisState()
        ' No whois server is known for .xyz, so its lookup fails.
        Dim Rob As RobDomain = Open(OrderTests.LogIn("rob67list", 0), "163.com", "rob67free.com", "rob67none.xyz")
        Assert.Equal("163.com rob67free.com rob67none.xyz", Names(Rob))
        ' The whois states are compared in row order: taken, free, failed.
        Assert.Equal({"已被注册", "未被注册", "获取失败"}, Rows(Rob).Select(Function(R) CStr(R.Cells(3).Value)).ToArray())
        Assert.Equal("1997年09月15日", Rows(Rob).First().Cells(4).Value)
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub AddingANameListsItAndAnEmptyNameIsRefused()
        Dim Acc As Stubs.Account = OrderTests.LogIn("rob67add", 0)
        Dim Rob As RobDomain = Open(Acc, "163.com")
        ' The name is typed in mixed case but is expected in lower case in both the grid and
        ' RobList.
        Rob.TextBox1.Text = "Rob67Add.com"
        Rob.Button2.PerformClick()
        Assert.True(WaitFor(Function() Names(Rob) = "163.com rob67add.com"), Names(Rob))
        Assert.Equal({"163.com", "rob67add.com"}, Acc.RobList)

        Rob.TextBox1.Text = ""
        ' An empty name gives one message, and the list keeps its two entries.
        Assert.Equal({"域名输入为空，请核实"}, Messages(Sub() Rob.Button2.PerformClick()))
        Assert.Equal(2, Acc.RobList.Count)
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub ANameAddedWhileTheListIsCheckedIsCheckedToo()
        Dim Acc As Stubs.Account = OrderTests.LogIn("rob67busy", 0)
        ' The names are placed on RobList directly instead of through Open. Open would wait for
        ' every check to finish, and this test adds a name while checks still run.
        Acc.RobList.AddRange({"163.com", "rob67busy1.com", "rob67busy2.com"})
        Dim Rob As New RobDomain
        Rob.Show()
        Activate(Rob)
        ' Only the three rows are awaited, not their checks.
        Assert.True(WaitFor(Function() Rob.DataGridView2.Rows.Count = 3))
        Rob.TextBox1.Text = "rob67busy3.com"
        Rob.Button2.PerformClick()
        ' The added fourth row must also reach 查询结束.
        Assert.True(WaitFor(Function() Rob.DataGridView2.Rows.Count = 4 AndAlso Rows(Rob).All(Function(R) CStr(R.Cells(2).Value) = "查询结束"), 30), Names(Rob))
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub DeletingATaskRemovesIt()
        Dim Acc As Stubs.Account = OrderTests.LogIn("rob67del", 0)
        Dim Rob As RobDomain = Open(Acc, "163.com", "rob67del.com")
        Dim Grid As DataGridView = Rob.DataGridView2
        ' Column 14 holds the delete cell; row 1 is rob67del.com. The confirmation is answered
        ' with OK.
        Grid.CurrentCell = Grid.Rows(1).Cells(14)
        Dim Click As MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Equal({"是否确认删除该域名"}, Messages(Sub() Click.Invoke(Grid, {New DataGridViewCellEventArgs(14, 1)}), DialogResult.OK))
        Assert.Equal({"163.com"}, Acc.RobList)
        ' Deleting empties the grid. The list is shown again only after the next activation, with
        ' just 163.com left.
        Assert.Equal(0, Grid.Rows.Count)
        ' the window is active again when the message box closes
        Activate(Rob)
        Assert.True(WaitFor(Function() Names(Rob) = "163.com"), Names(Rob))
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub AFreeNameOfThirtyYuanOrLessOpensNoOrderBox()
        Dim Rob As RobDomain = Open(OrderTests.LogIn("rob67cheap", 0), "rob67cheap.mobi")
        Dim Grid As DataGridView = Rob.DataGridView2
        ' Column 3 is the state cell. Clicking it on a free name would open the order box if the
        ' price allowed it.
        Grid.CurrentCell = Grid.Rows(0).Cells(3)
        Dim Click As MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' mobi costs 28 yuan
        Assert.Equal({"该域名不在本站可注册域名范围内"}, Messages(Sub() Click.Invoke(Grid, {New DataGridViewCellEventArgs(3, 0)}), DialogResult.OK))
        Assert.False(Rob.NoRegDoBox1.Visible)
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub UnpaidUsersHaveFiveThreadsAndNeedThePrepayment()
        Dim Acc As Stubs.Account = OrderTests.LogIn("rob67poor", 10000)
        Dim Rob As RobDomain = Open(Acc, "rob67p1.com", "rob67p2.cn")
        ' Setting Value does not raise Scroll, so OnScroll is called to run the thread-count check
        ' as a drag would.
        Rob.TrackBar1.Value = 8
        Dim Scroll As MethodInfo = GetType(TrackBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Equal({"多线程抢注域名极度占用服务器资源，非VIP用户只能使用5线程抢注，请谅解。"}, Messages(Sub() Scroll.Invoke(Rob.TrackBar1, {EventArgs.Empty})))
        ' The unpaid account is put back to 5 threads, and the label follows.
        Assert.Equal(5, Rob.TrackBar1.Value)
        Assert.Equal("线程数：5", Rob.Label1.Text)

        ' 65 + 39 = 104 yuan against a balance of 100
        Rob.TextBox2.Text = "rob67pw"
        ' TextBox2 carries the password for Start (Button1). 10000 units are 100 yuan, short of
        ' the 104 needed, so Start stops at the message.
        Dim Said As List(Of String) = Messages(Sub() Rob.Button1.PerformClick())
        Assert.Equal(1, Said.Count)
        Assert.StartsWith("你当前选择了2个抢注任务，需要支付104元预付金，你现在的账户余额为100元", Said(0))
        Threading.Thread.Sleep(500)
        Application.DoEvents()
        ' The log box stays empty after the pause, so no watch has started.
        Assert.Equal("", Rob.TextBox3.Text)
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub AnUncheckedNameLeavesTheCheckedNameItBegins()
        Dim Rob As RobDomain = Open(OrderTests.LogIn("rob67pfx", 0), "rob67pfx.com.cn", "rob67pfx.com")
        ' Column 13 is the task checkbox. Unticking rob67pfx.com must not drop rob67pfx.com.cn,
        ' whose text begins with it, so the prepayment is that name's 39 yuan.
        Rob.DataGridView2.Rows(1).Cells(13).Value = False
        Rob.TextBox2.Text = "rob67pw"
        Assert.StartsWith("你当前选择了1个抢注任务，需要支付39元预付金", Messages(Sub() Rob.Button1.PerformClick()).Single())
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub ANameLeavingTheWatchLeavesTheNameItBeginsWatched()
        Dim Acc As Stubs.Account = OrderTests.LogIn("rob67twin", 20000)
        ' rob67twin.com stays registered, while rob67twin.com.cn is deleted six seconds from now.
        ' Only the second name may be registered.
        Stubs.Store.Registry("rob67twin.com") = New Stubs.Registration With {.Name = "rob67twin.com", .Created = #2010-01-01#, .Status = "ok"}
        Stubs.Store.Registry("rob67twin.com.cn") = New Stubs.Registration With {.Name = "rob67twin.com.cn", .Created = #2010-01-01#, .Status = "pendingDelete", .DeleteAt = Now.AddSeconds(6)}
        Dim Rob As RobDomain = Open(Acc, "rob67twin.com.cn", "rob67twin.com")
        Rob.TextBox2.Text = "rob67pw"
        ' 20000 units (200 yuan) cover the 104-yuan prepayment, so Start shows no message.
        Assert.Empty(Messages(Sub() Rob.Button1.PerformClick()))
        ' ThRob holds the watch threads; null slots count as ended.
        Dim Watch As Threading.Thread() = GetType(RobDomain).GetField("ThRob", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Rob)
        Assert.True(WaitFor(Function() Watch.All(Function(T) T Is Nothing OrElse Not T.IsAlive), 40))
        Assert.Equal({"rob67twin.com.cn"}, Acc.Domains)
        OrderTests.Done(Rob)
    End Sub

    <Fact>
    Public Sub StartWatchesAndRegistersANameDeletedDuringTheWatch()
        Dim Acc As Stubs.Account = OrderTests.LogIn("rob67go", 20000)
        ' The name leaves the registry six seconds after the test starts, while the watch is
        ' running.
        Stubs.Store.Registry("rob67gone.com") = New Stubs.Registration With {.Name = "rob67gone.com", .Created = #2010-01-01#, .Updated = #2025-11-01#,
            .Expiry = #2026-11-01#, .Status = "pendingDelete", .DeleteAt = Now.AddSeconds(6)}
        Dim Rob As RobDomain = Open(Acc, "163.com", "rob67gone.com")
        Rob.TextBox2.Text = "rob67pw"
        ' the log box keeps the last 600 characters: collect every line it shows
        Dim Seen As New HashSet(Of String)
        ' Every line ever shown in the log box is collected, because older text is dropped from
        ' the box.
        AddHandler Rob.TextBox3.TextChanged, Sub() Seen.UnionWith(Split(Rob.TextBox3.Text, vbCrLf))
        Assert.Empty(Messages(Sub() Rob.Button1.PerformClick()))
        Dim Watch As Threading.Thread() = GetType(RobDomain).GetField("ThRob", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Rob)
        ' the watch ends once the registered name is no longer pending
        Assert.True(WaitFor(Function() Seen.Count > 1 AndAlso Watch.All(Function(T) T Is Nothing OrElse Not T.IsAlive), 40), String.Join(vbLf, Seen))
        ' Log lines take the form "::::name::::status".
        Assert.Contains("::::163.com::::clientDeleteProhibited", Seen)
        Assert.Contains("::::rob67gone.com::::pendingDelete", Seen)
        Assert.Contains("::::rob67gone.com::::好机会，该域名已经被删除，已经发送注册请求，神给我力量吧。pending", Seen)
        Assert.Equal({"rob67gone.com"}, Acc.Domains)
        ' One year of .com is 65 yuan, or 6500 units. The expiry is one year from today.
        Assert.Equal(20000 - 6500, Acc.Balance)
        Assert.Equal(Today.AddYears(1), Stubs.Store.Lookup("rob67gone.com").Expiry)
        OrderTests.Done(Rob)
    End Sub
End Class
