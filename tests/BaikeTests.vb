Imports System.Reflection

''' <summary>
''' Baike query (baidu): Start walks Baike ids through the stand-in and fills the grid; Stop; id mode
''' 2 resumes after the stored id; a free name opens the order box; the pinyin rules of BdGet.
''' </summary>
Public Class BaikeTests
    ''' <summary>access\ beside the start folder, which under the test runner is the runner's.</summary>
    Private Shared ReadOnly Access As String = IO.Path.Combine(Application.StartupPath, "access")

    Public Sub New()
        StartStub()
        CopyTables()
    End Sub

    Private Shared Function Rows(ByVal Form As baidu) As List(Of DataGridViewRow)
        Return Form.DataGridView2.Rows.Cast(Of DataGridViewRow)().ToList()
    End Function
    Private Shared Function RowOf(ByVal Form As baidu, ByVal Domain As String) As DataGridViewRow
        Return Rows(Form).FirstOrDefault(Function(R) CStr(R.Cells(4).Value) = Domain)
    End Function
    ''' <summary>The id in Label1's "正在检索百度词条ID号：N".</summary>
    Private Shared Function LabelId(ByVal Form As baidu) As Integer
        Return Val(Mid(Form.Label1.Text, InStr(Form.Label1.Text, "：") + 1))
    End Function
    ''' <summary>Every row, the last too, has its whois result and its view count.</summary>
    Private Shared Function AllChecked(ByVal Form As baidu) As Boolean
        Return Rows(Form).All(Function(R) {"已被注册", "未被注册"}.Contains(CStr(R.Cells(6).Value)) AndAlso IsNumeric(R.Cells(2).Value))
    End Function
    ''' <summary>The form's workers in ThCai, ThPv or ThDo.</summary>
    Private Shared Function Workers(ByVal Form As baidu, ByVal Name As String) As Threading.Thread()
        Return GetType(baidu).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Form)
    End Function
    Private Shared Function Done(ByVal Form As baidu, ByVal Domain As String) As Boolean
        Dim R As DataGridViewRow = RowOf(Form, Domain)
        Return R IsNot Nothing AndAlso CStr(R.Cells(6).Value) <> "" AndAlso IsNumeric(R.Cells(2).Value) AndAlso CStr(R.Cells(10).Value) = "查看网页"
    End Function

    <Fact>
    Public Sub StartWalksTheIdsFillsTheGridAndAFreeNameOpensTheOrderBox()
        Module1.SoftBuy = False
        Module1.CPRICE = "|com|6500|6500|cn|3900|3900"
        Dim Form As New baidu
        Form.Show()
        Form.Button1.PerformClick()
        Assert.True(Form.BaiduSeting1.Visible)
        ' Pinyin lengths 2 to 10, .com and .cn: many names queue for whois at once.
        Form.BaiduSeting1._ChaPara = "2,3,4|3|1|1|2,3,4,5,6,7,8,9,10|1,3"
        Form.BaiduSeting1.OkButton.PerformClick()
        Dim Texts As List(Of String) = Messages(Sub()
                                                    Form.Button2.PerformClick()
                                                    WaitFor(Function() Done(Form, "zc.com") AndAlso Done(Form, "cc.com") AndAlso Done(Form, "nj.com") AndAlso LabelId(Form) >= 95, 60)
                                                    ' The walkers end after their message.
                                                    WaitFor(Function() Not Workers(Form, "ThCai").Any(Function(T) T.IsAlive), 30)
                                                    WaitFor(Function() AllChecked(Form), 30)
                                                End Sub)
        Try
            ' Unpaid: the four walkers stop together after 100 rounds, with one message.
            Assert.Equal({"非VIP用户最多每次只能查询100条记录，请尊重开发者的劳动成果，请支持原创作者，请支持国产软件"}, Texts.ToArray())
            Dim LastId As Integer = LabelId(Form)
            Assert.True(AllChecked(Form), "a queued name was never checked")
            Assert.InRange(LastId, 95, 110)
            ' 长城 (id 1): 长 reads zhang and chang, so both full spellings and both initials.
            Dim Free As DataGridViewRow = RowOf(Form, "zc.com")
            Dim Taken As DataGridViewRow = RowOf(Form, "cc.com")
            Assert.Equal({"长城", "简拼", "未被注册", "1"}, {Free.Cells(1).Value, Free.Cells(3).Value, Free.Cells(6).Value, CStr(Free.Cells(11).Value)})
            Assert.Equal({"长城", "已被注册", "1996年04月11日", "2024年03月20日", "2031年04月12日"},
                         {Taken.Cells(1).Value, Taken.Cells(6).Value, Taken.Cells(7).Value, Taken.Cells(8).Value, Taken.Cells(9).Value})
            Assert.True(CLng(Free.Cells(2).Value) > 2351820)
            ' "QQ" is single-byte: it stays as it is, once as full pinyin and once as initials.
            Assert.Equal(2, Rows(Form).Where(Function(R) CStr(R.Cells(4).Value) = "qq.com").Count())
            ' A title of another length or a mixed title gives no row: 水, QQ音乐.
            Assert.DoesNotContain(Rows(Form), Function(R) {"水", "QQ音乐"}.Contains(CStr(R.Cells(1).Value)))
            Assert.Equal(LastId, LabelId(Form))

            ' A click on the free result opens the order box with the .com price.
            Form.DataGridView2.CurrentCell = Free.Cells(6)
            Dim Click As MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
            Click.Invoke(Form.DataGridView2, {New DataGridViewCellEventArgs(6, Free.Index)})
            Assert.True(Form.NoRegDoBox1.Visible)
            Assert.Equal("zc.com", Form.NoRegDoBox1._ThisDomain)
            Assert.Equal(65.0, CDbl(Form.NoRegDoBox1._NewPrice))
        Finally
            Form.Button3.PerformClick()
            Form.Close()
        End Try
    End Sub

    <Fact>
    Public Sub StopStopsAndModeTwoResumesAfterTheStoredIdOnTheNextStart()
        ' The stand-in builds myword.mdb anew from the shipped tables: the stored id is 0 again.
        IO.File.Delete(IO.Path.Combine(Access, "myword.mdb"))
        Module1.SoftBuy = True
        Try
            Dim First As New baidu
            First.Show()
            First.BaiduSeting1.IdModes(1).Checked = True
            ' Start pressed twice: one Stop still stops every walker.
            First.Button2.PerformClick()
            First.Button2.PerformClick()
            Assert.True(WaitFor(Function() RowOf(First, "nj.com") IsNot Nothing, 30))
            First.Button3.PerformClick()
            WaitFor(Function() False, 2)
            Dim StoppedAt As Integer = LabelId(First)
            Dim RowCount As Integer = First.DataGridView2.Rows.Count
            WaitFor(Function() False, 1)
            Assert.Equal({StoppedAt, RowCount}, {LabelId(First), First.DataGridView2.Rows.Count})
            ' Four walkers write the label in turn: the last one written may be a few ids below 70.
            Assert.InRange(StoppedAt, 66, 129)
            First.Close()

            ' The next start reads the stored id, past 南京 (id 70), and goes on to 西安 (id 130).
            Dim Second As New baidu
            Second.Show()
            Second.BaiduSeting1.IdModes(1).Checked = True
            Second.Button2.PerformClick()
            Assert.True(WaitFor(Function() RowOf(Second, "xa.com") IsNot Nothing, 30))
            Assert.DoesNotContain(Rows(Second), Function(R) {"长城", "南京"}.Contains(CStr(R.Cells(1).Value)))
            ' Closed without Stop: every worker ends.
            Second.Close()
            Assert.True(WaitFor(Function() {"ThCai", "ThPv", "ThDo"}.All(Function(N) Workers(Second, N).All(Function(T) T Is Nothing OrElse Not T.IsAlive)), 20), "a worker outlived its window")
        Finally
            Module1.SoftBuy = False
        End Try
    End Sub

    <Fact>
    Public Sub PinyinRulesPolyphonicUnknownAndTonedCharacters()
        Dim Form As New baidu
        Form.Show()
        Try
            ' 长 and 行 are polyphonic: every reading is combined, in the table's order.
            Assert.Equal("|zhangxing|zhanghang|zhangheng|changxing|changhang|changheng#|zx|zh|cx|ch", Form.RepTxt("长行"))
            ' A character that is not in ziyin stays as it is, in both lists.
            Assert.Equal("|龘shui#|龘s", Form.RepTxt("龘水"))
            ' Toned and full-width letters become plain letters; double-byte characters count two.
            Assert.Equal("|Qban#|Qb", Form.RepTxt("Ｑ版"))
            Assert.Equal("|Pinyin#|Pinyin", Form.RepTxt("Pīnyīn"))
            Assert.Equal(6, BdGet.CharacterLen("QQ音乐"))
        Finally
            Form.Close()
        End Try
    End Sub
End Class
