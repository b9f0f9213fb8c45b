Imports System.Reflection

''' <summary>The order box (NoRegDoBox) opened from SingleDo, and domain_reg.asp's answers.</summary>
Public Class OrderTests
    ''' <summary>
    ''' xUnit builds a new instance of the class for each test, so StartStub runs before every test
    ''' in it.
    ''' </summary>
    Public Sub New()
        StartStub()
    End Sub

    ''' <summary>A stand-in account of its own, logged in unpaid with the price list as Login keeps it.</summary>
    Friend Shared Function LogIn(ByVal UserId As String, ByVal Balance As Long) As Stubs.Account
        ' The password is derived from the id, so "order67" gets "order67pw". Storing the account
        ' under its id replaces any account left there by an earlier run.
        Dim Acc As New Stubs.Account With {.UserId = UserId, .Password = UserId & "pw", .Balance = Balance}
        Stubs.Store.Accounts(UserId) = Acc
        ' CUSER and CPASS are globals, so every screen opened after this call acts for this
        ' account.
        Module1.CUSER = UserId
        Module1.CPASS = Acc.Password
        Module1.SoftBuy = False
        ' Each price entry adds "|" & key & "|" & Value(0) & "|" & Value(1) after the "nomoney"
        ' head. For example, one entry with key com and values 65 and 65 gives
        ' "nomoney|com|65|65".
        Module1.CPRICE = "nomoney" & String.Concat(Stubs.Store.Prices.Select(Function(P) "|" & P.Key & "|" & P.Value(0) & "|" & P.Value(1)))
        Return Acc
    End Function

    ''' <summary>Waits until the window's workers have ended, then closes it.</summary>
    Friend Shared Sub Done(ByVal Screen As Form)
        ' Threads are looked up by private field name through reflection. A name the form lacks
        ' yields a null FieldInfo and is skipped, so the same helper serves SingleDo and
        ' RobDomain.
        Dim Workers As New List(Of Threading.Thread)
        For Each Name As String In {"ThBuild", "ThDo", "MyTh", "ThPv", "ThPr"}
            Dim Field As FieldInfo = Screen.GetType().GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim Value As Object = If(Field Is Nothing, Nothing, Field.GetValue(Screen))
            ' A field may hold one Thread or an array of them. Null slots in an array are dropped
            ' before waiting.
            If TypeOf Value Is Threading.Thread Then Workers.Add(Value)
            If TypeOf Value Is Threading.Thread() Then Workers.AddRange(CType(Value, Threading.Thread()).Where(Function(T) T IsNot Nothing))
        Next
        ' The test fails if any collected thread is still alive when WaitFor gives up. Close runs
        ' only after every thread has ended.
        Assert.True(WaitFor(Function() Workers.All(Function(T) Not T.IsAlive), 60))
        Screen.Close()
    End Sub

    ''' <summary>Queries Name in a new SingleDo and waits until every suffix is answered.</summary>
    Private Function Query(ByVal Name As String) As SingleDo
        Dim Single1 As New SingleDo
        Single1.Show()
        Single1.TextBox1.Text = Name
        Single1.Button1.PerformClick()
        ' Named is a function, not a list, so each poll of WaitFor reads the grid afresh. Only
        ' rows with a name in column 1 are counted.
        Dim Named = Function() Single1.DataGridView2.Rows.Cast(Of DataGridViewRow)().Where(Function(R) CStr(R.Cells(1).Value) <> "")
        ' The query is finished when 14 named rows exist, one per suffix, and each has 查询结束 in its
        ' state column.
        Assert.True(WaitFor(Function() Named().Count() = 14 AndAlso Named().All(Function(R) CStr(R.Cells(2).Value) = "查询结束"), 60))
        Return Single1
    End Function

    Private Function Row(ByVal Single1 As SingleDo, ByVal Name As String) As DataGridViewRow
        ' First throws when no row carries the name, which fails the calling test.
        Return Single1.DataGridView2.Rows.Cast(Of DataGridViewRow)().First(Function(R) CStr(R.Cells(1).Value) = Name)
    End Function

    ''' <summary>Clicks the row's state cell as the user does; returns the messages.</summary>
    Private Function ClickState(ByVal Single1 As SingleDo, ByVal Name As String) As List(Of String)
        Dim Grid As DataGridView = Single1.DataGridView2
        Dim R As DataGridViewRow = Row(Single1, Name)
        ' The current cell is moved to the state column (3) before the event is raised, as a real
        ' click would leave it.
        Grid.CurrentCell = R.Cells(3)
        ' OnCellContentClick is protected, so it is called through reflection to raise
        ' CellContentClick without a mouse.
        Dim Click As MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Every message box shown during the click is answered with OK, and the texts of those
        ' boxes are returned in order.
        Return Messages(Sub() Click.Invoke(Grid, {New DataGridViewCellEventArgs(3, R.Index)}), DialogResult.OK)
    End Function

    <Fact>
    Public Sub FreeNameOpensTheBoxAndRegistersForTwoYears()
        ' Balances are kept in hundredths of a yuan, so 50000 is 500 yuan.
        Dim Acc As Stubs.Account = LogIn("order67", 50000)
        Dim Single1 As SingleDo = Query("order67x")
        Assert.Equal("未被注册", Row(Single1, "order67x.com").Cells(3).Value)
        ' No message is expected: a free 65-yuan .com opens the order box instead.
        Assert.Empty(ClickState(Single1, "order67x.com"))
        Dim Box As NoRegDoBox = Single1.NoRegDoBox1
        Assert.True(Box.Visible)
        Assert.Equal("注册order67x.com，单价：65元", Box.InfoLabel.Text)
        Assert.Equal("总价：65元", Box.PriceLabel.Text)
        ' Index 1 is two years, so the total doubles: 65 × 2 = 130 yuan.
        Box.YearBox.SelectedIndex = 1
        Assert.Equal("总价：130元", Box.PriceLabel.Text)
        Box.PassBox.Text = "secret67"

        Assert.Equal({"操作成功,请在域名管理里查看管理你的产品"}, Messages(Sub() Box.RegButton.PerformClick(), DialogResult.OK))
        Assert.False(Box.Visible)
        ' 130 yuan at 100 units per yuan is 13000 taken from 50000.
        Assert.Equal(50000 - 13000, Acc.Balance)
        Assert.Contains("order67x.com", Acc.Domains)
        Done(Single1)

        ' A second query checks the registration through whois. The creation date is today and the
        ' expiry is today plus the two years chosen.
        Dim Again As SingleDo = Query("order67x")
        Dim R As DataGridViewRow = Row(Again, "order67x.com")
        Assert.Equal("已被注册", R.Cells(3).Value)
        Assert.Equal(Format(Today, "yyyy年MM月dd日"), R.Cells(4).Value)
        Assert.Equal(Format(Today.AddYears(2), "yyyy年MM月dd日"), R.Cells(6).Value)
        Done(Again)
    End Sub

    <Fact>
    Public Sub CheapOrUnpricedNamesGetTheCallersMessages()
        LogIn("order67c", 50000)
        Dim Single1 As SingleDo = Query("order67c")
        ' mobi costs 28 yuan, tv is not in the price list
        Assert.Equal({"该域名不在本站可注册域名范围内"}, ClickState(Single1, "order67c.mobi"))
        Assert.False(Single1.NoRegDoBox1.Visible)
        Assert.Equal({"该域名不再本软件可注册范围内，请返回"}, ClickState(Single1, "order67c.tv"))
        Assert.False(Single1.NoRegDoBox1.Visible)
        Done(Single1)
    End Sub

    ''' <summary>The box's answer for each failure the service reports; nothing is charged or registered.</summary>
    <Fact>
    Public Sub FailuresShowTheirCodesAndChargeNothing()
        ' 10000 is 100 yuan, less than two years at 65 yuan (130), which is why the first call
        ' reports a short balance.
        Dim Acc As Stubs.Account = LogIn("order67f", 10000)
        Dim Box As New NoRegDoBox
        ' The box's fields are set directly, so service answers can be checked for names no query
        ' would offer. Single() fails unless exactly one message appears.
        Dim Register = Function(Name As String, Years As Integer) As String
                           Box._NewPrice = 65 : Box._RePrice = 65 : Box._ThisDomain = Name
                           ' The year list is zero-based: index 0 is one year.
                           Box.YearBox.SelectedIndex = Years - 1
                           Return Messages(Sub() Box.RegButton.PerformClick(), DialogResult.OK).Single()
                       End Function
        Assert.Equal("账户余额不足", Register("order67f.com", 2))
        Assert.Equal("域名不在可注册范围之内", Register("163.com", 1))
        Assert.Equal("无法获取该域名后缀价格", Register("order67f.tv", 1))
        Assert.Equal("域名格式错误", Register("order 67f.com", 1))
        Assert.Equal("域名输入为空", Register("", 1))
        ' None of the failed calls changed the balance or the domain list.
        Assert.Equal(10000, Acc.Balance)
        Assert.Empty(Acc.Domains)
        Assert.Null(Stubs.Store.Lookup("order67f.com"))

        ' With a wrong password, and then an unknown user id, the same free name is refused with a
        ' different answer each time.
        Module1.CPASS = "wrong"
        Assert.Equal("密码错误", Register("order67f.cn", 1))
        Module1.CUSER = "order67nobody"
        Assert.Equal("用户账号不存在", Register("order67f.cn", 1))
        Assert.Null(Stubs.Store.Lookup("order67f.cn"))
    End Sub
End Class
