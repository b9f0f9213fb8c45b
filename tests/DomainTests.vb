''' <summary>
''' The domain checks: single, rule and input queries through their screens against the whois
''' stand-in, and the rule parser and whois answers they rest on.
''' </summary>
Public Class DomainTests
    ''' <summary>
    ''' xUnit builds a new instance for each test, so StartStub runs before every test in this class
    ''' and the screens below can look names up from the first click.
    ''' </summary>
    Public Sub New()
        StartStub()
    End Sub

    ''' <summary>
    ''' A new list is taken on each call, so a later call also sees the rows a running query has
    ''' added since.
    ''' </summary>
    Private Shared Function Rows(ByVal Grid As DataGridView) As List(Of DataGridViewRow)
        Return Grid.Rows.Cast(Of DataGridViewRow)().ToList()
    End Function

    ''' <summary>Cells 1 to 6 of a row: name, state, result, created, updated, expiry.</summary>
    Private Shared Function Cells(ByVal Row As DataGridViewRow) As String
        ' Joining cells 1 to 6 with bars lets one assertion compare a whole row, e.g.
        ' "163.com|查询结束|已被注册|1997年09月15日|2023年08月13日|2030年09月14日".
        Return String.Join("|", Enumerable.Range(1, 6).Select(Function(I) CStr(Row.Cells(I).Value)))
    End Function

    ''' <summary>
    ''' This is true only when the row count matches exactly and every row's state cell reads 查询结束,
    ''' so a grid that is still filling, or that keeps stale rows from an earlier query, fails it.
    ''' </summary>
    Private Shared Function AllDone(ByVal Grid As DataGridView, ByVal Count As Integer) As Boolean
        Dim Found = Rows(Grid)
        Return Found.Count = Count AndAlso Found.All(Function(R) CStr(R.Cells(2).Value) = "查询结束")
    End Function

    <Fact>
    Public Sub SingleQueryListsEverySuffixWithDates()
        Dim Screen As New SingleDo
        Screen.Show()
        ' A name of blanks alone must give exactly one prompt and must add no row.
        Screen.TextBox1.Text = " "
        Assert.Equal({"请输入你要查询的域名"}, Messages(Sub() Screen.Button1.PerformClick()))
        Assert.Empty(Rows(Screen.DataGridView2))

        Screen.TextBox1.Text = "163"
        Screen.Button1.PerformClick()
        Assert.True(WaitFor(Function() AllDone(Screen.DataGridView2, 14), 40), "not every suffix was checked")
        ' ToDictionary throws on a repeated key, so a suffix listed twice fails the test here.
        Dim Result = Rows(Screen.DataGridView2).ToDictionary(Function(R) CStr(R.Cells(1).Value), Function(R) Cells(R))
        Assert.Equal("163.com|查询结束|已被注册|1997年09月15日|2023年08月13日|2030年09月14日", Result("163.com"))
        ' CNNIC answers have no updated date; 163.net's registry row has none either.
        Assert.Equal("163.cn|查询结束|已被注册|2003年03月17日|获取失败|2031年03月17日", Result("163.cn"))
        Assert.Equal("163.net|查询结束|已被注册|1998年02月03日|获取失败|2030年02月02日", Result("163.net"))
        Assert.Equal("163.com.cn|查询结束|未被注册|未知|未知|未知", Result("163.com.cn"))
        ' The keys are compared in order, which checks the screen's suffix order as well as the
        ' suffix set.
        Assert.Equal({"163.com", "163.net", "163.org", "163.cn", "163.com.cn", "163.net.cn", "163.org.cn", "163.cc",
                      "163.tv", "163.info", "163.biz", "163.mobi", "163.me", "163.asia"}, Result.Keys)
        Assert.Equal(3, Result.Values.Where(Function(V) V.Contains("已被注册")).Count())

        ' A second query replaces the first one's rows, also when it starts while another runs.
        Screen.TextBox1.Text = "qq"
        Screen.Button1.PerformClick()
        ' Row 13 is the fourteenth and last suffix, so at this point "qq" has listed every row but
        ' may still be checking them.
        Assert.True(WaitFor(Function() CStr(Screen.DataGridView2.Rows(13).Cells(1).Value) = "qq.asia"), "third query")
        ' The condition never holds, so WaitFor only pauses for its whole limit and lets the "qq"
        ' query get further.
        WaitFor(Function() False, 0.3)
        ' "baidu.com" is typed with its suffix, yet row 3 must be baidu.cn, the fourth suffix, as
        ' it was for 163: the typed .com is not kept in the names.
        Screen.TextBox1.Text = "baidu.com"
        Screen.Button1.PerformClick()
        Assert.True(WaitFor(Function() AllDone(Screen.DataGridView2, 14) AndAlso CStr(Screen.DataGridView2.Rows(3).Cells(1).Value) = "baidu.cn", 40), "second query")
        Assert.Equal("baidu.cn|查询结束|已被注册|2003年03月17日|获取失败|2032年03月17日", Cells(Screen.DataGridView2.Rows(3)))
        Screen.Close()
    End Sub

    <Fact>
    Public Sub RuleQueryChecksFortyNamesAndKeepsSavingAndSortingForPaidUsers()
        ' MoDoList items begin with the suffix and then "    >>  ".
        Dim Screen As New RuleDo
        Screen.Show()
        Dim Suffixes As CheckedListBox = Screen.MoreDos1.MoDoList
        Assert.StartsWith(".com    >>  ", CStr(Suffixes.Items(0)))
        ' Checking items 0 and 3 yields "|.com|.cn", so MySelDoList lists the checked suffixes in
        ' list order, each after a bar.
        Suffixes.SetItemChecked(0, True)
        Suffixes.SetItemChecked(3, True)
        Suffixes.SelectedIndex = 3
        Assert.Equal("|.com|.cn", Screen.MoreDos1.MySelDoList)

        ' The rule makes 2 prefixes × 10 digits × 2 suffixes = 40 names.
        Screen.TextBox1.Text = "[163,baidu][数字]"
        Screen.Button1.PerformClick()
        Assert.True(WaitFor(Function() AllDone(Screen.DataGridView2, 40), 60), "not all 40 names were checked")
        Dim Names = Rows(Screen.DataGridView2).Select(Function(R) CStr(R.Cells(1).Value)).ToList()
        ' The suffix varies fastest, then the digit, then the prefix: 1630.com, 1630.cn, 1631.com,
        ' and so on, up to baidu9.cn.
        Assert.Equal({"1630.com", "1630.cn", "1631.com", "1631.cn"}, Names.Take(4))
        Assert.Equal("baidu9.cn", Names.Last())
        Dim Taken = Rows(Screen.DataGridView2).Where(Function(R) CStr(R.Cells(3).Value) = "已被注册").Select(Function(R) Cells(R))
        Assert.Equal({"1631.com|查询结束|已被注册|2005年06月07日|2024年06月01日|2027年06月07日",
                      "baidu8.cn|查询结束|已被注册|2009年09月09日|获取失败|2027年09月09日"}, Taken)
        Dim Free = Screen.NoDoList.Items.Cast(Of Object)().Select(Function(I) CStr(I)).ToList()
        ' 40 names less the 2 registered leave 38 free ones.
        Assert.Equal(38, Free.Count)
        ' Both lists are sorted because checks can finish in any order, and the free list fills as
        ' they finish.
        Assert.Equal(Names.Where(Function(N) N <> "1631.com" AndAlso N <> "baidu8.cn").OrderBy(Function(N) N), Free.OrderBy(Function(N) N))

        ' An unpaid account (the stand-in logs everyone in as nomoney) may not save or sort.
        Assert.Equal({"非VIP用户无法保存未注册列表"}, Messages(Sub() Screen.Button3.PerformClick()))
        ' A row index of -1 marks a header click on column 3; OnColumnHeaderMouseClick is
        ' protected, so it is raised through reflection.
        Dim HeaderClick As New DataGridViewCellMouseEventArgs(3, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
        Dim Raise = GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        Assert.Equal({"非VIP用户无法进行数据的排序操作"}, Messages(Sub() Raise.Invoke(Screen.DataGridView2, {HeaderClick})))
        ' The refusal must also leave the column unsortable, not just show the message.
        Assert.Equal(DataGridViewColumnSortMode.NotSortable, Screen.DataGridView2.Columns(3).SortMode)
        Screen.Close()
    End Sub

    <Fact>
    Public Sub RuleQueryStartedAgainChecksOnlyTheNewRule()
        Dim Screen As New RuleDo
        Screen.Show()
        ' The second run starts while the first is still building its free names.
        Screen.TextBox1.Text = "[abc,def][数字]"
        ' A WinForms Timer ticks on the UI thread. Stopping it in the handler makes the second
        ' click happen once, about 300 ms after the first run starts.
        Dim Again As New Timer With {.Interval = 300}
        AddHandler Again.Tick, Sub()
                                   Again.Stop()
                                   Screen.TextBox1.Text = "[163][1,2]"
                                   Screen.Button1.PerformClick()
                               End Sub
        Again.Start()
        Screen.Button1.PerformClick()
        ' With only .com chosen, "[163][1,2]" gives two rows, 1631.com and 1632.com.
        Assert.True(WaitFor(Function() AllDone(Screen.DataGridView2, 2) AndAlso Screen.NoDoList.Items.Contains("1632.com"), 30), "second run")
        ' This pause gives any late result of the first run time to reach the grid or the free
        ' list, which the next two assertions must not show.
        WaitFor(Function() False, 2)
        Assert.Equal({"1631.com 已被注册", "1632.com 未被注册"}, Rows(Screen.DataGridView2).Select(Function(R) R.Cells(1).Value & " " & R.Cells(3).Value))
        Assert.Equal({"1632.com"}, Screen.NoDoList.Items.Cast(Of Object)().Select(Function(I) CStr(I)))
        Screen.Close()
    End Sub

    <Fact>
    Public Sub AFailedLookupIsNotShownAsRegistered()
        ' The old value is kept so that Finally can restore it; restoring Nothing removes the
        ' variable again.
        Dim Whois As String = Environment.GetEnvironmentVariable("DOASS_WHOIS")
        ' Nothing answers on port 1, so every lookup fails.
        Environment.SetEnvironmentVariable("DOASS_WHOIS", "127.0.0.1:1")
        Dim Rule As New RuleDo, Single1 As New SingleDo, Typed As New pInput
        Try
            Rule.Show()
            Single1.Show()
            Typed.Show()
            Rule.TextBox1.Text = "[163][1]"
            Rule.Button1.PerformClick()
            Single1.TextBox1.Text = "163"
            Single1.Button1.PerformClick()
            Typed.TextBox1.Text = "1631"
            Typed.Button1.PerformClick()
            ' The counts are 1 rule name, 14 suffixes for 163, and 1 typed name.
            Assert.True(WaitFor(Function() AllDone(Rule.DataGridView2, 1) AndAlso AllDone(Single1.DataGridView2, 14) AndAlso AllDone(Typed.DataGridView2, 1), 40), "not every name was tried")
            For Each Grid In {Rule.DataGridView2, Single1.DataGridView2, Typed.DataGridView2}
                ' A failed lookup must read 获取失败, never 已被注册 or 未被注册.
                Assert.All(Rows(Grid), Sub(R) Assert.Equal("获取失败", CStr(R.Cells(3).Value)))
            Next
        Finally
            Environment.SetEnvironmentVariable("DOASS_WHOIS", Whois)
            Rule.Close()
            Single1.Close()
            Typed.Close()
        End Try
    End Sub

    <Fact>
    Public Sub InputQueryChecksTypedAndImportedNamesAndSavesTheFreeOnes()
        Dim Screen As New pInput
        Screen.Show()
        ' The two names are separated by a comma and a space, and each is checked as .com only.
        Screen.TextBox1.Text = "ilove, missu4"
        Screen.Button1.PerformClick()
        Assert.True(WaitFor(Function() AllDone(Screen.DataGridView2, 2), 30), "typed names not checked")
        Assert.Equal({"ilove.com|查询结束|已被注册|2001年04月04日|2025年04月01日|2030年04月04日",
                      "missu4.com|查询结束|未被注册|未知|未知|未知"}, Rows(Screen.DataGridView2).Select(Function(R) Cells(R)))
        ' Only the free name, missu4.com, reaches NoDoList.
        Assert.Equal({"missu4.com"}, Screen.NoDoList.Items.Cast(Of Object)().Select(Function(I) CStr(I)))

        ' A domain list is imported (a paid user's button); its names lose their suffixes, long ones
        ' too, and a short one (.in) leaves a longer one (.info) whole.
        Dim ListFile As String = IO.Path.Combine(IO.Path.GetTempPath(), "doass-list4.txt")
        ' The expected box text "ilove,free4x,1631," shows each name stripped of its suffix,
        ' .com.cn included, and each followed by a comma.
        IO.File.WriteAllText(ListFile, "ilove.in" & vbCrLf & "free4x.info" & vbCrLf & "1631.com.cn" & vbCrLf)
        Dim Chooser As New Timer With {.Interval = 100}
        ' The handler acts on the first open form that has an editable combo box and an accept
        ' button. It types the list path there and accepts; the timer is stopped first so this
        ' happens once.
        AddHandler Chooser.Tick, Sub()
                                     For Each Dialog As Form In Application.OpenForms.Cast(Of Form)().ToList()
                                         Dim NameBox = Dialog.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(C) C.DropDownStyle = ComboBoxStyle.DropDown)
                                         If NameBox Is Nothing OrElse Dialog.AcceptButton Is Nothing Then Continue For
                                         Chooser.Stop()
                                         NameBox.Text = ListFile
                                         Dialog.AcceptButton.PerformClick()
                                     Next
                                 End Sub
        ' The folder is created beforehand so that the saved path can be checked against it.
        Dim SaveFolder As String = IO.Path.Combine(Application.StartupPath, "输入查询未注册域名")
        IO.Directory.CreateDirectory(SaveFolder)
        ' SoftBuy is module state shared by every test, so it is reset in Finally.
        Module1.SoftBuy = True
        Try
            Chooser.Start()
            Screen.Button2.PerformClick()
            ' TextBox1 turning visible is taken as the sign that the list was read.
            Assert.True(WaitFor(Function() Screen.TextBox1.Visible, 20), "the imported list was not read")
            Assert.Equal("ilove,free4x,1631,", Screen.TextBox1.Text)

            Screen.Button1.PerformClick()
            Assert.True(WaitFor(Function() AllDone(Screen.DataGridView2, 3), 30), "imported names not checked")
            Dim Free = {"missu4.com", "free4x.com"}
            ' missu4.com from the typed run is still listed beside free4x.com, so this screen's
            ' free list carries over from one run to the next.
            Assert.Equal(Free, Screen.NoDoList.Items.Cast(Of Object)().Select(Function(I) CStr(I)))

            Dim Said = Messages(Sub() Screen.Button3.PerformClick())
            Assert.Single(Said)
            Assert.StartsWith("文件保存成功，路径为：", Said(0))
            Dim Saved As String = Said(0).Substring("文件保存成功，路径为：".Length)
            Assert.StartsWith(SaveFolder, Saved.Replace("\", "/"))
            ' The saved file holds the free names, one per line.
            Assert.Equal(String.Join(vbCrLf, Free), IO.File.ReadAllText(Saved).Trim())
            IO.File.Delete(Saved)
            IO.File.Delete(ListFile)
        Finally
            Chooser.Stop()
            Module1.SoftBuy = False
        End Try
        Screen.Close()
    End Sub

    <Fact>
    Public Sub RulesBecomeGroupsOnlyWhenTheyMakeDomainNames()
        Dim Rules As New domain
        ' RuleDo: the user's brackets, then "][" and the chosen suffixes ("|.com|.cn" as commas).
        Assert.Equal("163,baidu|0,1,2|.com,.cn", Rules.ChgStr("[163,baidu][0,1,2]][,.com,.cn"))
        ' pinyin and English: groups already split by "|", English word lists start with a comma.
        Assert.Equal("i,u,cn|ao,an|.com", Rules.ChgStr("i,u,cn,|ao,an,|.com,"))
        ' Leading and trailing commas are dropped within each group.
        Assert.Equal("i|cat,dog|.com", Rules.ChgStr("i,|,cat,dog|.com,"))
        For Each Good In {"163,baidu|0,1,2|.com,.cn", "i|cat,dog|.com", "my-name|.com.cn"}
            Assert.True(Rules.validate(Good), Good)
        Next
        ' No suffix chosen, a character no name may hold, a last group of no suffixes, nothing.
        For Each Bad In {"[163,baidu][数字]][", "[163,百度][.com,", "[163][com,net", "[a b!][.com", ""}
            ' Each bad rule goes through ChgStr first, as a screen's rule would.
            Assert.False(Rules.validate(Rules.ChgStr(Bad)), Bad)
        Next
    End Sub

    <Fact>
    Public Sub WhoisAnswersGiveDatesMarksForMissingOnesAndStatus()
        Dim Whois As New domain
        ' The result is "updated|created|expiry" in yyyy-MM-dd HH:mm:ss form.
        Assert.Equal("2023-08-13 00:00:00|1997-09-15 00:00:00|2030-09-14 00:00:00", Whois.DoMainIsReg("163.com"))
        Assert.Equal("UPERR|1998-02-03 00:00:00|2030-02-02 00:00:00", Whois.DoMainIsReg("163.net"))
        Assert.Equal("UPERR|2003-03-17 00:00:00|2031-03-17 00:00:00", Whois.DoMainIsReg("163.cn"))
        ' The three free names cover three no-match texts: "No match for" (.com), "No matching
        ' record." (.cn) and "NOT FOUND" (.org); each one maps to "no".
        Assert.Equal("no", Whois.DoMainIsReg("free4x.com"))
        Assert.Equal("no", Whois.DoMainIsReg("free4x.com.cn"))
        Assert.Equal("no", Whois.DoMainIsReg("free4x.org"))
        Assert.Equal("pendingDelete", Whois.GetStatus("laoyu.cn"))
        Assert.Equal("clientTransferProhibited", Whois.GetStatus("ilove.com"))
        Assert.Equal("", Whois.GetStatus("free4x.com"))
    End Sub
End Class
