Imports System.Reflection
Imports System.Threading

''' <summary>
''' Pinyin and English queries (jobs 9 and 10) through their forms: the otherSet pickers, the word
''' table read through the OleDb stand-in, names made and checked against the whois stand-in.
''' Both are paid jobs, so each test sets SoftBuy itself.
''' </summary>
Public Class PinyinTests
    Implements IDisposable

    ''' <summary>
    ''' SoftBuy marks the account as paid, which both jobs require. Dispose clears it after each
    ''' test so other classes start unpaid.
    ''' </summary>
    Public Sub New()
        StartStub()
        SoftBuy = True
        CopyTables()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        SoftBuy = False
    End Sub

    <Fact>
    Public Sub PinyinABMakesChecksListsAndSavesTheFreeNames()
        ' The arguments are prefixes "i,u", pattern AB and the set P2.
        Dim F As pinyin = OpenPinyin("i,u", "AB", "P2")
        Try
            ' The pickers' choices are gathered into PinYinSelType as sets in braces, then * and
            ' the pattern.
            Assert.Equal("{|P2}*{AB}", F.PinYinSelType.Text)
            F.Button2.PerformClick()
            ' i,u × the 80 two-letter syllables × .com. The workers may skip a row or check one
            ' twice (their claims race), so the run is over when they have all ended.
            Assert.True(WaitFor(Function() Workers(F).All(Function(T) Not T.IsAlive), 90))
            Dim Rows As List(Of DataGridViewRow) = F.DataGridView2.Rows.Cast(Of DataGridViewRow)().ToList()
            ' 2 prefixes × 80 syllables = 160 rows. Names run in prefix order, so the first row is
            ' iao.com and the last is uza.com.
            Assert.Equal(160, Rows.Count)
            Assert.Equal("iao.com", Cell(F.DataGridView2, 0))
            Assert.Equal("uza.com", Cell(F.DataGridView2, 159))
            ' iba.com is the one name whois reports as taken; its creation date shows in column 4.
            Dim Iba As DataGridViewRow = Rows.First(Function(R) CStr(R.Cells(1).Value) = "iba.com")
            Assert.Equal("已被注册", CStr(Iba.Cells(3).Value))
            Assert.Equal("2008年08月08日", CStr(Iba.Cells(4).Value))
            Dim Checked As List(Of String) = Rows.Where(Function(R) CStr(R.Cells(2).Value) = "查询结束").Select(Function(R) CStr(R.Cells(1).Value)).ToList()
            ' More than 150 rather than 160 leaves room for rows the racing workers skipped.
            Assert.True(Checked.Count > 150)
            ' Every checked name but iba.com is free and listed.
            Dim Free As List(Of String) = F.NoDoList.Items.Cast(Of String)().ToList()
            ' Both sides are made distinct and sorted, since a row checked twice may be listed
            ' twice.
            Assert.Equal(Checked.Where(Function(N) N <> "iba.com").Distinct().OrderBy(Function(N) N), Free.Distinct().OrderBy(Function(N) N))

            ' The results folder has to exist first; the test on saving without the folder shows
            ' that the save fails otherwise.
            IO.Directory.CreateDirectory(IO.Path.Combine(Application.StartupPath, "拼音域名查询结果"))
            Dim Said As List(Of String) = Messages(Sub() F.Button3.PerformClick(), DialogResult.OK)
            Assert.Single(Said)
            Assert.StartsWith("文件保存成功，路径为：", Said(0))
            ' The saved path is the message with its fixed head cut off. Blank lines in the file
            ' are ignored.
            Dim Saved As String() = IO.File.ReadAllLines(Said(0).Substring(Len("文件保存成功，路径为："))).Where(Function(L) L <> "").ToArray()
            ' Free is not made distinct here, so the file must hold the list exactly, in order and
            ' with any repeats.
            Assert.Equal(Free, Saved)
        Finally
            CloseQuery(F)
        End Try
    End Sub

    <Fact>
    Public Sub PinyinAAWithTwoSetsShowsItsMessageAndMakesAB()
        Dim F As pinyin = OpenPinyin("i", "AA", "P1", "P1")
        Try
            ' Only the pattern warning is expected; the run then goes on as AB.
            Dim Said As List(Of String) = Messages(Sub() F.Button2.PerformClick())
            Assert.Equal({"AA模式只针对单拼音查询方式，其他方式默认采用AB模式"}, Said)
            Assert.True(WaitFor(Function() F.DataGridView2.Rows.Count >= 2))
            ' AB with two copies of P1 (a, e, m, o) starts i+a+a, then i+a+e.
            Assert.Equal({"iaa.com", "iae.com"}, {Cell(F.DataGridView2, 0), Cell(F.DataGridView2, 1)})
        Finally
            CloseQuery(F)
        End Try
    End Sub

    ''' <summary>
    ''' Each pattern with the one-letter set P1 (a, e, m, o) and prefix i: the first two names
    ''' show how the sets are doubled and ordered. ABAB is not written yet and says so.
    ''' </summary>
    <Theory>
    <InlineData("AA", "P1", "", "iaa.com|iee.com")>
    <InlineData("AAB", "P1,P1", "", "iaaa.com|iaae.com")>
    <InlineData("ABB", "P1,P1", "", "iaaa.com|iaee.com")>
    <InlineData("AABB", "P1,P1", "", "iaaaa.com|iaaee.com")>
    <InlineData("AAB", "P1", "AAB模式只针对双拼音查询方式，其他方式默认采用AB模式", "ia.com|ie.com")>
    <InlineData("ABB", "P1", "ABB模式只针对双拼音查询方式，其他方式默认采用AB模式", "ia.com|ie.com")>
    <InlineData("AABB", "P1", "AABB模式只针对双拼音查询方式，其他方式默认采用AB模式", "ia.com|ie.com")>
    <InlineData("ABAB", "P1,P1", "该功能正在开发中", "i.com|")>
    Public Sub PinyinPatternsMakeTheirNames(ByVal Pattern As String, ByVal Sets As String, ByVal Message As String, ByVal FirstNames As String)
        ' Sets is split on commas into the ParamArray, so "P1,P1" picks P1 twice.
        Dim F As pinyin = OpenPinyin("i", Pattern, Split(Sets, ","))
        Try
            Dim Said As List(Of String) = Messages(Sub() F.Button2.PerformClick())
            ' An empty Message in the data means no message box may appear.
            Assert.Equal(If(Message = "", New String() {}, {Message}), Said)
            ' The trailing "|" of the ABAB row gives an empty entry that is filtered out, leaving
            ' only i.com.
            Dim Expected As String() = Split(FirstNames, "|").Where(Function(N) N <> "").ToArray()
            Assert.True(WaitFor(Function() F.DataGridView2.Rows.Count >= Expected.Length))
            ' The pause and DoEvents give later rows time to arrive and let pending window
            ' messages run before the cells are read.
            Thread.Sleep(300)
            Application.DoEvents()
            Assert.Equal(Expected, Enumerable.Range(0, Expected.Length).Select(Function(i) Cell(F.DataGridView2, i)).ToArray())
            ' For ABAB only the single prefix row is made.
            If Pattern = "ABAB" Then Assert.Equal(1, F.DataGridView2.Rows.Count)
        Finally
            CloseQuery(F)
        End Try
    End Sub

    <Fact>
    Public Sub EnglishLengthsThreeAndFourReadTheWordsAndCheckNames()
        Dim F As New English
        F.Show()
        Try
            F.Button1.PerformClick()
            F.TextBox1.Text = "i,u"
            ' Lengths 3 then 4 are chosen, which shows in EnglishSelType as "|E3|E4".
            ClickLength(F, 3)
            ClickLength(F, 4)
            Assert.Equal("|E3|E4", F.EnglishSelType.Text)
            F.Button2.PerformClick()
            ' Prefix, then a three-letter and a four-letter word of the table, then .com.
            Assert.True(WaitFor(Function() F.DataGridView2.Rows.Count >= 2 AndAlso
                                    CStr(F.DataGridView2.Rows(0).Cells(2).Value) = "查询结束" AndAlso
                                    CStr(F.DataGridView2.Rows(1).Cells(2).Value) = "查询结束", 30))
            ' i + "ace" (three letters) + "abbr" (four letters) + .com gives iaceabbr.com; the
            ' next four-letter word gives iaceabed.com.
            Assert.Equal("iaceabbr.com", Cell(F.DataGridView2, 0))
            Assert.Equal("iaceabed.com", Cell(F.DataGridView2, 1))
            Assert.Equal("未被注册", CStr(F.DataGridView2.Rows(0).Cells(3).Value))
            Assert.Equal("已被注册", CStr(F.DataGridView2.Rows(1).Cells(3).Value))
            ' Only the free name of the two reaches NoDoList.
            Assert.Contains("iaceabbr.com", F.NoDoList.Items.Cast(Of String)())
            Assert.DoesNotContain("iaceabed.com", F.NoDoList.Items.Cast(Of String)())
            ' The free names go to the English screen's own folder.
            Dim Folder As String = IO.Path.Combine(Application.StartupPath, "英语域名查询结果")
            IO.Directory.CreateDirectory(Folder)
            Dim Said As List(Of String) = Messages(Sub() F.Button3.PerformClick(), DialogResult.OK)
            ' Backslashes in the message are turned into slashes before the prefix is compared
            ' with Folder.
            Assert.StartsWith("文件保存成功，路径为：" & Folder, Said.Single().Replace("\", "/"))
        Finally
            CloseQuery(F)
        End Try
    End Sub

    <Fact>
    Public Sub EmptySelectionAndUnpaidAccountGetTheirMessages()
        ' The pinyin form has a pattern but no set, and English has no length, so neither has a
        ' selection.
        Dim P As pinyin = OpenPinyin("i", "AB")
        ' English as it opens: no length is chosen.
        Dim E As New English
        E.Show()
        Try
            Assert.Equal({"请选择拼音类型（可多选）"}, Messages(Sub() P.Button2.PerformClick()))
            Assert.Equal({"请选择拼音类型（可多选）"}, Messages(Sub() E.Button2.PerformClick()))
            ' A refused selection adds no rows to either grid.
            Assert.Equal(0, P.DataGridView2.Rows.Count + E.DataGridView2.Rows.Count)
            ' Choices are made after SoftBuy is cleared, so the only remaining reason to refuse is
            ' the unpaid account.
            SoftBuy = False
            Pick(P, 1, "P1")
            ClickLength(E, 3)
            Assert.Equal({"抱歉，该功能暂未对普通用户开放"}, Messages(Sub() P.Button2.PerformClick()))
            Assert.Equal({"抱歉，该功能暂未对普通用户开放"}, Messages(Sub() E.Button2.PerformClick()))
        Finally
            CloseQuery(P)
            CloseQuery(E)
        End Try
    End Sub

    <Fact>
    Public Sub NoSuffixChosenMakesNoNamesAndTheWorkersEnd()
        Dim P As pinyin = OpenPinyin("i", "AB", "P1")
        Dim E As New English
        E.Show()
        Try
            ClickLength(E, 3)
            ' Every suffix unticked: the names cannot be made.
            P.MoreDos1.MySelDoList = ""
            E.MoreDos1.MySelDoList = ""
            P.Button2.PerformClick()
            E.Button2.PerformClick()
            ' The workers must end on their own within the limit, having made no rows.
            Assert.True(WaitFor(Function() Workers(P).Concat(Workers(E)).All(Function(T) Not T.IsAlive), 10))
            Assert.Equal(0, P.DataGridView2.Rows.Count + E.DataGridView2.Rows.Count)
        Finally
            CloseQuery(P)
            CloseQuery(E)
        End Try
    End Sub

    <Fact>
    Public Sub AFailedLookupIsNotShownAsRegistered()
        ' The current whois address is saved so the Finally block restores it for later tests.
        Dim Whois As String = Environment.GetEnvironmentVariable("DOASS_WHOIS")
        Dim P As pinyin = OpenPinyin("i", "AB", "P1")
        Dim E As New English
        E.Show()
        Try
            E.TextBox1.Text = "i"
            ClickLength(E, 3)
            ' Nothing listens on port 1, so every lookup fails.
            Environment.SetEnvironmentVariable("DOASS_WHOIS", "127.0.0.1:1")
            P.Button2.PerformClick()
            E.Button2.PerformClick()
            Assert.True(WaitFor(Function() Workers(P).All(Function(T) Not T.IsAlive) AndAlso
                                    CStr(E.DataGridView2.Rows(0).Cells(2).Value) = "查询结束", 30))
            ' P1 has four letters, so the prefix i gives four rows. Each row must show 获取失败, not a
            ' registered state.
            Assert.Equal(4, P.DataGridView2.Rows.Count)
            Assert.All(P.DataGridView2.Rows.Cast(Of DataGridViewRow)(), Sub(R) Assert.Equal("获取失败", CStr(R.Cells(3).Value)))
            Assert.Equal("获取失败", CStr(E.DataGridView2.Rows(0).Cells(3).Value))
            ' A failed lookup never counts as free, so neither list gets a name.
            Assert.Empty(P.NoDoList.Items.Cast(Of String)().Concat(E.NoDoList.Items.Cast(Of String)()))
        Finally
            Environment.SetEnvironmentVariable("DOASS_WHOIS", Whois)
            CloseQuery(P)
            CloseQuery(E)
        End Try
    End Sub

    <Fact>
    Public Sub SavingWithoutTheResultsFolderSaysItFailed()
        Dim P As New pinyin
        Dim E As New English
        P.Show()
        E.Show()
        Try
            For Each Folder As String In {"拼音域名查询结果", "英语域名查询结果"}
                Dim Path As String = IO.Path.Combine(Application.StartupPath, Folder)
                ' Each results folder is deleted with its contents, so both saves have nowhere to
                ' write.
                If IO.Directory.Exists(Path) Then IO.Directory.Delete(Path, True)
            Next
            Dim Said As List(Of String) = Messages(Sub() P.Button3.PerformClick(), DialogResult.OK)
            Said.AddRange(Messages(Sub() E.Button3.PerformClick(), DialogResult.OK))
            ' One failure message is expected per form.
            Assert.Equal(2, Said.Count)
            Assert.All(Said, Sub(S) Assert.StartsWith("文件保存失败", S))
        Finally
            P.Close()
            E.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ARunAgainEndsTheFirstRunsWorkers()
        Dim P As pinyin = OpenPinyin("i,u", "AB", "P0")
        Dim E As New English
        E.Show()
        Try
            ClickLength(E, 3)
            P.Button2.PerformClick()
            E.Button2.PerformClick()
            ' The threads are captured before the second click. The check then covers the first
            ' run's threads even if the field is given new ones.
            Dim First As List(Of Thread) = Workers(P).Concat(Workers(E)).ToList()
            P.Button2.PerformClick()
            E.Button2.PerformClick()
            ' The first run's threads must end within 3 once a second run starts.
            Assert.True(WaitFor(Function() First.All(Function(T) Not T.IsAlive), 3))
        Finally
            CloseQuery(P)
            CloseQuery(E)
        End Try
    End Sub

    <Fact>
    Public Sub AClickOnTheEmptyGridDoesNothing()
        Dim P As New pinyin
        Dim E As New English
        P.Show()
        E.Show()
        Try
            For Each Grid As DataGridView In {P.DataGridView2, E.DataGridView2}
                ' The click is raised on grids with no rows; the test passes if nothing throws and
                ' no message box appears.
                GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Grid, {EventArgs.Empty})
            Next
        Finally
            P.Close()
            E.Close()
        End Try
    End Sub

    ''' <summary>Opens pinyin with the prefixes, the pattern and the sets chosen on its pickers.</summary>
    Private Function OpenPinyin(ByVal Prefixes As String, ByVal Pattern As String, ByVal ParamArray Sets() As String) As pinyin
        Dim F As New pinyin
        F.Show()
        F.TextBox1.Text = Prefixes
        ' Picker type 2 holds the patterns and type 1 holds the sets.
        Pick(F, 2, Pattern)
        For Each S As String In Sets
            Pick(F, 1, S)
        Next
        Return F
    End Function

    ''' <summary>Chooses Token on the form's picker of SelType and waits for the timer to take it.</summary>
    Private Sub Pick(ByVal F As pinyin, ByVal SelType As Integer, ByVal Token As String)
        ' The picker is found by its _SelType and its menu item by Tag, so a token absent from the
        ' menu makes First throw.
        Dim Picker As otherSet = F.BodyBox.Controls.OfType(Of otherSet)().First(Function(P) P._SelType = SelType)
        Picker.ContextMenuStrip.Items.Cast(Of ToolStripItem)().First(Function(I) CStr(I.Tag) = Token).PerformClick()
        Assert.True(WaitFor(Function() Picker._SelStr = ""))
    End Sub

    ''' <summary>Clicks English's length label (its TabIndex is the length).</summary>
    Private Sub ClickLength(ByVal F As English, ByVal Length As Integer)
        Dim Lbl As Label = F.Panel1.Controls.OfType(Of Label)().First(Function(L) L.TabIndex = Length)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Lbl, {EventArgs.Empty})
    End Sub

    Private Function Cell(ByVal Grid As DataGridView, ByVal Row As Integer) As String
        Return CStr(Grid.Rows(Row).Cells(1).Value)
    End Function

    ''' <summary>The form's eleven workers, and its name maker too when asked (private fields).</summary>
    Private Function Workers(ByVal F As Form, Optional ByVal WithMaker As Boolean = False) As List(Of Thread)
        Dim Flags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
        ' MyTh holds the workers array. BuTh, the name maker, is added only when asked, and null
        ' slots are dropped in both cases.
        Dim All As List(Of Thread) = CType(F.GetType().GetField("MyTh", Flags).GetValue(F), Thread()).ToList()
        If WithMaker Then All.Add(F.GetType().GetField("BuTh", Flags).GetValue(F))
        Return All.Where(Function(T) T IsNot Nothing).ToList()
    End Function

    ''' <summary>The forms have no stop button: ends their name maker and workers, then closes.</summary>
    Private Sub CloseQuery(ByVal F As Form)
        ' The threads are aborted before Close, because the form offers no other way to stop them.
        For Each T As Thread In Workers(F, True)
            T.Abort()
        Next
        F.Close()
    End Sub
End Class
