Imports System.Reflection

''' <summary>
''' Every test in the class shares one stub server: StartStub returns at once after its first call,
''' so constructing this class again neither restarts it nor changes its ports.
''' </summary>
Public Class SeoTests
    Public Sub New()
        StartStub()
    End Sub

    <Fact>
    Public Sub SingleQueryFillsTheFiguresAndColumn15RobsTheName()
        Stubs.Store.Accounts("seo5") = New Stubs.Account With {.UserId = "seo5", .Password = "seo5pass"}
        Module1.CUSER = "seo5"
        Module1.CPASS = "seo5pass"
        Dim Single1 As New SingleDo
        Single1.Show()
        Single1.TextBox1.Text = "163"
        Single1.Button1.PerformClick()
        Dim Grid As DataGridView = Single1.DataGridView2
        ' RowOf returns the first row whose column 1 holds the domain, or Nothing if no row does.
        Dim RowOf = Function(Name As String) Grid.Rows.Cast(Of DataGridViewRow)().FirstOrDefault(Function(R) CStr(R.Cells(1).Value) = Name)
        Dim Figures = Function(Name As String) String.Join(" ", Enumerable.Range(7, 6).Select(Function(C) CStr(RowOf(Name)?.Cells(C).Value)))
        ' The results fill in after the click, so this waits up to 60 seconds. It ends once
        ' 163.com has any figure and every 163.org figure is non-empty; on failure, both joined
        ' rows are shown.
        Assert.True(WaitFor(Function() Figures("163.com") <> "     " AndAlso Figures("163.org").Split(" "c).All(Function(F) F <> ""), 60), Figures("163.com") & " / " & Figures("163.org"))
        Assert.Equal("8 7 12,500,000 356,000 8,420,000 粤B2-20090191-18", Figures("163.com"))
        Assert.Equal("0 0 0 0 0 未备案", Figures("163.org"))

        Dim Row As DataGridViewRow = RowOf("163.net")
        Grid.CurrentCell = Row.Cells(13)
        ' OnCellContentClick is not public, so it is reached by reflection to act as a click on
        ' column 13 of the 163.net row.
        Dim Click As MethodInfo = GetType(DataGridView).GetMethod("OnCellContentClick", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' Messages answers the confirmation with OK and returns the text shown. With OK, the
        ' domain should reach seo5's RobList in the store.
        Dim Said As List(Of String) = Messages(Sub() Click.Invoke(Grid, {New DataGridViewCellEventArgs(13, Row.Index)}), DialogResult.OK)
        Assert.Equal("是否将该域名加入到抢注列表中", Said(0))
        Assert.Contains("163.net", Stubs.Store.Accounts("seo5").RobList)
    End Sub

    <Fact>
    Public Sub FiguresAreReadFromThePageOrSayNothingWasFound()
        ' GETBDPR returns three figures joined by "|". For a domain with nothing on its pages,
        ' every figure becomes "0" and GETBAVAl returns 未备案.
        Assert.Equal("12,500,000", GetDoOtr.GETOTPR("163.com"))
        Assert.Equal("356,000|8,420,000|8", GetDoOtr.GETBDPR("163.com"))
        Assert.Equal("7", GetDoOtr.GETGGPR("163.com"))
        Assert.Equal("粤B2-20090191-18", GetDoOtr.GETBAVAl("163.com", 1))
        Assert.Equal("0", GetDoOtr.GETOTPR("seo-nothing.com"))
        Assert.Equal("0|0|0", GetDoOtr.GETBDPR("seo-nothing.com"))
        Assert.Equal("0", GetDoOtr.GETGGPR("seo-nothing.com"))
        Assert.Equal("未备案", GetDoOtr.GETBAVAl("seo-nothing.com", 1))
    End Sub

    <Fact>
    Public Sub WordsThatCannotStandInADomainNameAreMarked()
        ' Letters and an inner hyphen pass, while an apostrophe, a space or a leading hyphen is
        ' marked.
        Assert.False(GetDoOtr.HasBadChar("apple"))
        Assert.False(GetDoOtr.HasBadChar("t-shirt"))
        Assert.True(GetDoOtr.HasBadChar("o'clock"))
        Assert.True(GetDoOtr.HasBadChar("ice cream"))
        Assert.True(GetDoOtr.HasBadChar("-up"))
    End Sub
End Class
