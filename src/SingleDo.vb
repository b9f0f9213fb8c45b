Imports System.Windows.Forms.Application
Imports System.Threading
Imports System.Net.Sockets
Imports System.Runtime.InteropServices

Public Class SingleDo
    '主窗口
    Dim myDoCmd As New domain
    ''' <summary>
    ''' The table is split on "|". Tbuild only reads entries 1 to UBound-1, so the first and last
    ''' pieces never become suffixes. The suffix is the text of an entry before its first comma.
    ''' </summary>
    Dim Whoislist As String = myDoCmd.WhoisTable
    Dim WhoisArr As Array = Split(Whoislist, "|")
    ''' <summary>
    ''' There are eleven thread slots per array. MyTh fills all eleven, while Tbuild fills only
    ''' slots 0 to 5 of ThPv and ThPr. Button1_Click aborts every slot under On Error Resume Next,
    ''' so slots that are still Nothing are passed over.
    ''' </summary>
    Dim MyTh(0 To 10) As Threading.Thread
    Dim ThPv(0 To 10) As Threading.Thread
    Dim ThPr(0 To 10) As Threading.Thread

    '建立线程
    Dim ThBuild As Threading.Thread

    '查询域名信息
    Dim NowDoid As Integer = 0
    Dim DCount As Integer = 0
    ''' <summary>
    ''' DoList holds the built domains joined with a leading "|". After Split, index k+1 holds the
    ''' domain for grid row k.
    ''' </summary>
    Dim DoList As String = ""

    ''' <summary>
    ''' InputStr is copied from TextBox1 on the UI thread, so the worker Tbuild reads a plain string
    ''' instead of touching the control.
    ''' </summary>
    Dim InputStr As String = ""

    ''' <summary>
    ''' SingleRun is set by Tbuild just before the query threads start, and TsoDomain keeps looping
    ''' only while it is True.
    ''' </summary>
    Dim SingleRun As Boolean = False

    Dim nowprice As Integer = 0
    Dim xuuprice As Integer = 0
    Dim SelectDomain As String = ""
    ''' <summary>
    ''' CpList is read as runs of suffix, price and renewal price, each price in hundredths. The
    ''' click handler reads the two entries after the matching suffix.
    ''' </summary>
    Dim CpList As Array = Split(CPRICE, "|")

    ''' <summary>
    ''' Sorting is turned off for every column because each worker writes results by row index. A
    ''' sorted grid would put results on the wrong rows.
    ''' </summary>
    Private Sub SingleDo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        '窗体加载
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea

        Dim MyI As Integer = 0

        For MyI = 0 To Me.DataGridView2.ColumnCount
            On Error Resume Next
            DataGridView2.Columns(MyI).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

        Dim FrmSet As New FormSet

        FrmSet.myFormSet(Me)
        '初始化窗体布局
        With BodyBox
            .Top = 60
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        End With

    End Sub

    Private Sub TopBg1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TopBg1.MouseDown
        Debug.Print(e.X)
    End Sub

    ''' <summary>
    ''' The handler checks the input, stops any previous run, preallocates one grid row per suffix
    ''' and hands the rest to Tbuild on a new thread.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' The shared counter is reset so the new query threads start handing out the first domain
        ' again.
        NowDoid = 0
        InputStr = TextBox1.Text
        Dim WcountL As Integer

        WcountL = UBound(WhoisArr)
        Dim DoSuffixL As String = TextBox1.Text
        DoSuffixL = Trim(DoSuffixL)
        DoSuffixL = Replace(DoSuffixL, " ", "")

        If Len(DoSuffixL) <= 0 Then
            MsgBox("请输入你要查询的域名")
            Exit Sub
        End If
        '再查一次时先停下上一次的线程，再清掉上一次的行和域名
        On Error Resume Next
        ThBuild.Abort()
        For LI As Integer = 0 To 10
            MyTh(LI).Abort()
            ThPv(LI).Abort()
            ThPr(LI).Abort()
        Next
        DataGridView2.Rows.Clear()
        ' DoList is emptied because Tbuild only appends to it.
        DoList = ""

        If NowDoid < 1 Then
            ' With 12 table entries, UBound is 11, so 10 rows are added. Tbuild fills rows 0 to 9
            ' from entries 1 to 10.
            DataGridView2.Rows.Add(WcountL - 1)
        End If
        '开放线程
        ThBuild = New Threading.Thread(New ThreadStart(AddressOf Tbuild))
        ThBuild.Start()

    End Sub

    Private Sub Tbuild()
        Dim LI As Integer
        LI = 0
        '建立线程
        Dim WcountL As Integer
        Dim InstrL As String = InputStr


        '预处理成域名部分

        InstrL = Trim(InstrL)
        InstrL = Replace(InstrL, " ", "")

        ' The name part keeps the text up to and including the first dot. For "abc.com" it becomes
        ' "abc.", and input without a dot, such as "abc", is kept whole.
        LI = InStr(InstrL, ".")
        Dim Doname As String = ""
        If LI > 0 Then
            Doname = Microsoft.VisualBasic.Left(InstrL, LI)
        Else
            Doname = InstrL
        End If


        '查询后台
        Dim Dsuffix As String
        Dim Singledone As String
        Dim Dnall As String
        Dim Dgo As String
        WcountL = UBound(WhoisArr)
        For i = 1 To WcountL - 1
            Dsuffix = WhoisArr(i)
            ' For an entry such as "net,..." only "net" is kept. With name "abc." the result is
            ' "abc..net", which the loop below collapses to "abc.net".
            Dgo = Microsoft.VisualBasic.Left(Dsuffix, InStr(Dsuffix, ","))
            Dgo = Replace(Dgo, ",", "")
            Singledone = Doname & "." & Dgo
            '处理多个..
            Do While InStr(Singledone, "..") <> 0
                Singledone = Replace(Singledone, "..", ".")
            Loop
            '处理小于3位
            If Len(Singledone) < 3 Then
                Continue For
            End If
            ' The message is "count|row|domain". GridViewCmd1 reads only the row and the domain.
            Dnall = WcountL & "|" & (i - 1) & "|" & Singledone
            Dim MyD As New DelegateHandler(AddressOf GridViewCmd1)
            '更新控件信息（GridView）
            Me.Invoke(MyD, New Object() {Dnall})
            DoList = DoList & "|" & Singledone
        Next

        ' The flag is set before the query threads start, so their While test passes on entry.
        SingleRun = True
        '打开线程执行查询

        For LI = 0 To 10
            MyTh(LI) = New Threading.Thread(New ThreadStart(AddressOf TsoDomain))
            MyTh(LI).Start()
        Next

        ' Six pairs of threads fetch the extra site data. Each thread walks the whole list on its
        ' own index.
        For LI = 0 To 5
            ThPv(LI) = New Threading.Thread(New ThreadStart(AddressOf GetMainPr))
            ThPv(LI).Start()
            ThPr(LI) = New Threading.Thread(New ThreadStart(AddressOf GetOtrPrs))
            ThPr(LI).Start()

        Next
    End Sub

    Private Sub TsoDomain()
        '循环执行查询
        Dim MyDoList As Array
        ' The list is split once per thread. It is complete by now because Tbuild starts these
        ' threads only after its loop ends.
        MyDoList = Split(DoList, "|")
        While SingleRun
            System.Threading.Thread.Sleep(1000)
            Dim DoID As Integer
            '每个线程各取一个号，不会两线程同号或越界
            DoID = Threading.Interlocked.Increment(NowDoid) - 1
            Application.DoEvents()
            ' Because of the leading empty entry, UBound equals the domain count. An ID beyond it
            ' means every domain has been taken, and the thread ends.
            If DoID + 1 > UBound(MyDoList) Then
                Exit While
            End If

            '查询域名是否已经被注册

            Dim RegAnswer As String
            Dim MyDo As String = MyDoList(DoID + 1)
            ' An answer of "no" means not registered and an empty answer means the lookup failed.
            ' Any other answer is split as "updated|created|expiry", and the markers UPERR, CRERR
            ' and EXERR flag a missing date.
            RegAnswer = myDoCmd.DoMainIsReg(MyDo)
            Dim RegSta As String
            RegSta = "未被注册"
            Dim CrTime As String = "未知"
            Dim UpTime As String = "未知"
            Dim ExTime As String = "未知"


            If RegAnswer = "no" Then
                RegSta = "未被注册"
            ElseIf RegAnswer = "" Then
                '查询失败，不算已注册
                RegSta = "获取失败"
            Else
                RegSta = "已被注册"
                Dim TimeArr As Array
                TimeArr = Split(RegAnswer, "|")
                If UBound(TimeArr) >= 2 Then
                    CrTime = TimeArr(1)
                    If CrTime <> "CRERR" Then
                        Dim CrTime0 As Date
                        ' The string is converted to Date using the current culture, then shown as
                        ' year, month and day. For example, 2020-03-05 becomes "2020年03月05日".
                        CrTime0 = CrTime
                        CrTime = Format(CrTime0, "yyyy年MM月dd日")
                    Else
                        CrTime = "获取失败"
                    End If
                    UpTime = TimeArr(0)
                    If UpTime <> "UPERR" Then
                        Dim UpTime0 As Date
                        UpTime0 = UpTime
                        UpTime = Format(UpTime0, "yyyy年MM月dd日")
                    Else
                        UpTime = "获取失败"
                    End If


                    ExTime = TimeArr(2)
                    If ExTime <> "EXERR" Then
                        Dim ExTime0 As Date
                        ExTime0 = ExTime
                        ExTime = Format(ExTime0, "yyyy年MM月dd日")

                    Else
                        ExTime = "获取失败"
                    End If
                Else
                    ' An answer with fewer than three fields leaves all three dates as unknown.
                    CrTime = "未知"
                    UpTime = "未知"
                    ExTime = "未知"
                End If
            End If


            Dim Dnall As String
            '更新控件信息（GridView）

            Dnall = DoID & "|" & RegSta & "|" & CrTime & "|" & UpTime & "|" & ExTime & "|" & MyDo
            Dim MyD As New DelegateHandler(AddressOf GridViewCmd2)
            ' Invoke blocks this worker until the UI thread has written the row.
            Me.Invoke(MyD, New Object() {Dnall})


        End While
    End Sub

    ''' <summary>
    ''' This runs on the UI thread. Column 0 shows the 1-based number, so row 0 shows 1, and column
    ''' 2 shows the querying state.
    ''' </summary>
    Private Sub GridViewCmd1(ByVal Dnall As String)
        '预处理显示域名
        Dim GmAll As Array
        GmAll = Split(Dnall, "|")
        Dim GmRow As Double = GmAll(1)
        Dim GmDn As String = GmAll(2)
        DataGridView2.Rows(GmRow).Cells(0).Value = GmRow + 1
        DataGridView2.Rows(GmRow).Cells(1).Value = GmDn
        DataGridView2.Rows(GmRow).Cells(2).Value = "正在查询"
    End Sub

    ''' <summary>
    ''' Errors are ignored so that a malformed message cannot raise an exception inside the UI
    ''' thread's Invoke.
    ''' </summary>
    Private Sub GridViewCmd2(ByVal Dnall As String)
        On Error Resume Next
        '预处理显示域名
        Dim GmAll As Array
        GmAll = Split(Dnall, "|")
        Dim GmRow As Double = GmAll(0)
        Dim GmRegSta As String = GmAll(1)
        Dim GmCrtime As String = GmAll(2)
        Dim GmUptime As String = GmAll(3)
        Dim GmExtime As String = GmAll(4)
        Dim GmDn As String = GmAll(5)
        DataGridView2.Rows(GmRow).Cells(2).Value = "查询结束"
        DataGridView2.Rows(GmRow).Cells(3).Value = GmRegSta
        If GmRegSta = "未被注册" Then
            ' Only unregistered domains are coloured blue.
            DataGridView2.Rows(GmRow).Cells(3).Style.ForeColor = Color.Blue
        End If

        DataGridView2.Rows(GmRow).Cells(4).Value = GmCrtime
        DataGridView2.Rows(GmRow).Cells(5).Value = GmUptime
        DataGridView2.Rows(GmRow).Cells(6).Value = GmExtime
    End Sub

    ''' <summary>
    ''' PrI runs from 1 to UBound-1, the same range Tbuild used, and the grid row is PrI - 1. Empty
    ''' entries are skipped after a 100 ms pause. Any exception ends the thread without a message.
    ''' </summary>
    Private Sub GetMainPr()
        Try
            Dim PrI As Integer = 0
            While PrI < UBound(WhoisArr) - 1
                PrI = PrI + 1
                Application.DoEvents()
                Dim PrDomainlist As Array = Split(DoList, "|")
                Dim PrDomain As String = Trim(PrDomainlist(PrI))
                If PrDomain = "" Then
                    Thread.Sleep(100)
                    Continue While
                Else
                    Dim PvMain As Object = GetDoOtr.GETOTPR(PrDomain)
                    Dim PvBd As Object = GetDoOtr.GETBDPR(PrDomain)
                    ' The message starts with the row index followed by the fetched values and the
                    ' domain, and GridViewCmd3 consumes it.
                    Dim PvAll As String = PrI - 1 & "|" & PvMain & "|" & PvBd & "|" & PrDomain
                    '更新控件信息（GridView）
                    Dim MyD As New DelegateHandler(AddressOf GridViewCmd3)
                    Me.Invoke(MyD, New Object() {PvAll})
                    Thread.Sleep(100)
                End If

            End While
        Catch MyE As Exception
        End Try
    End Sub

    ''' <summary>
    ''' This walks the same index range as GetMainPr. It sends "row|value|value" for columns 8 and
    ''' 12.
    ''' </summary>
    Private Sub GetOtrPrs()
        Try
            Dim PrI As Integer = 0
            While PrI < UBound(WhoisArr) - 1
                PrI = PrI + 1
                Application.DoEvents()
                Dim PrDomainlist As Array = Split(DoList, "|")
                Dim PrDomain As String = Trim(PrDomainlist(PrI))
                If PrDomain = "" Then
                    Thread.Sleep(100)
                    Continue While
                Else
                    Dim PvGgPr As Object = GetDoOtr.GETGGPR(PrDomain)
                    Dim PvIcp As Object = GetDoOtr.GETBAVAl(PrDomain, 1)
                    Dim PvAll As String = PrI - 1 & "|" & PvGgPr & "|" & PvIcp
                    '更新控件信息（GridView）
                    Dim MyD As New DelegateHandler(AddressOf GridViewCmd4)
                    Me.Invoke(MyD, New Object() {PvAll})
                    Thread.Sleep(100)
                End If

            End While
        Catch MyE As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Field 0 is the row index. The other fields go into columns 7 and 9 to 11 of that row.
    ''' </summary>
    Private Sub GridViewCmd3(ByVal Dnall As String)
        '更新网站信息
        Application.DoEvents()
        '预处理显示域名
        Dim GmAll As Array
        GmAll = Split(Dnall, "|")
        Dim Gml As Double = GmAll(0)
        Dim GmMain As String = GmAll(1)
        Dim GmBd As String = GmAll(2)
        Dim GmBdls As String = GmAll(3)
        Dim GmBdAr As String = GmAll(4)
        DataGridView2.Rows(Gml).Cells(7).Value = GmBdAr
        DataGridView2.Rows(Gml).Cells(9).Value = GmMain
        DataGridView2.Rows(Gml).Cells(10).Value = GmBd
        DataGridView2.Rows(Gml).Cells(11).Value = GmBdls
    End Sub

    ''' <summary>
    ''' Field 0 is the row. Fields 1 and 2 go into columns 8 and 12.
    ''' </summary>
    Private Sub GridViewCmd4(ByVal Dnall As String)
        '更新网站信息
        Application.DoEvents()
        '预处理显示域名
        Dim GmAll As Array
        GmAll = Split(Dnall, "|")
        Dim Gml As Double = GmAll(0)
        Dim GmGg As String = GmAll(1)
        Dim GmGm As String = GmAll(2)
        DataGridView2.Rows(Gml).Cells(8).Value = GmGg
        DataGridView2.Rows(Gml).Cells(12).Value = GmGm
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next

        ' The first selected cell supplies the column, row and value; the event arguments are not
        ' used.
        Dim Cind As Integer = DataGridView2.SelectedCells(0).ColumnIndex
        Dim RowIndex As Integer = DataGridView2.SelectedCells(0).RowIndex
        Dim ThisDo As String = DataGridView2.Rows(RowIndex).Cells(1).Value.ToString
        Dim MG As String = DataGridView2.SelectedCells(0).Value.ToString
        '处理形式
        If MG = "未被注册" Then
            '打开注册界面
            '显示弹出层
            Dim MyRow As Double

            MyRow = DataGridView2.SelectedCells(0).RowIndex
            Dim RegDo As String = DataGridView2.Rows(MyRow).Cells(1).Value.ToString
            nowprice = 0
            xuuprice = 0
            Dim RegSuffix
            ' The suffix is the domain with its text through the first dot removed, so
            ' "abc.com.cn" gives "com.cn".
            RegSuffix = Replace(RegDo, Microsoft.VisualBasic.Left(RegDo, InStr(RegDo, ".")), "")

            For addi1 = 1 To UBound(CpList)
                If CpList(addi1) = RegSuffix Then
                    ' A matching run "com", "5500", "6000" gives a price of 55 and a renewal of
                    ' 60. Any later match overwrites these values.
                    nowprice = CInt(CpList(addi1 + 1)) / 100
                    xuuprice = CInt(CpList(addi1 + 2)) / 100
                End If
            Next

            SelectDomain = RegDo
            ' A price of zero means no run matched. A price of 30 or less is also refused, and
            ' only a higher price fills and shows the box.
            If nowprice <= 0 Then
                MsgBox("该域名不再本软件可注册范围内，请返回")
                Exit Sub
            Else
                If nowprice > 30 Then
                    Me.NoRegDoBox1._DomainInfo = "注册" & SelectDomain & "，单价：" & nowprice & "元"
                    Me.NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
                    Me.NoRegDoBox1._NewPrice = nowprice
                    Me.NoRegDoBox1._RePrice = xuuprice
                    Me.NoRegDoBox1._ThisDomain = SelectDomain
                Else
                    MsgBox("该域名不在本站可注册域名范围内")
                    Exit Sub
                End If

            End If
            Me.NoRegDoBox1._Vistable = True

        End If

        ' Adding 2 maps the column index to a case, so column 7 is case 9 and column 13 is case
        ' 15. Cases 9 to 14 ask first and then open a page for the domain in the default browser.
        Select Case Cind + 2

            Case 9
                If MsgBox("是否打开网页查看该域名百度指数", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    System.Diagnostics.Process.Start("http://www.aizhan.com/baidu/www." & ThisDo & "/")
                    Exit Sub
                End If

            Case 10
                If MsgBox("是否打开网页查看该域名谷歌权重", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    System.Diagnostics.Process.Start("http://pr.aizhan.com/?url=www." & ThisDo)
                    Exit Sub
                End If

            Case 11
                If MsgBox("是否打开网页查看该域名百度收录", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    System.Diagnostics.Process.Start("http://www.baidu.com/s?wd=" & ThisDo)
                    Exit Sub
                End If

            Case 12
                If MsgBox("是否打开网页查看该域名百度反链", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    System.Diagnostics.Process.Start("http://www.baidu.com/s?wd=domain%3A" & ThisDo)
                    Exit Sub
                End If

            Case 13
                If MsgBox("是否打开网页查看该域名谷歌收录", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    System.Diagnostics.Process.Start("http://www.google.com.hk/search?client=aff-cs-360chromium&ie=UTF-8&q=site%3A" & ThisDo)
                    Exit Sub
                End If

            Case 14
                If MsgBox("是否打开网页查看该域名备案信息", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    System.Diagnostics.Process.Start("http://www.icpchaxun.com/piliang.aspx?domains=" & ThisDo)
                    Exit Sub
                End If
            Case 15
                If MsgBox("是否将该域名加入到抢注列表中", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    ' The request carries the user id, password and domain. Its GB2312-decoded
                    ' reply is shown to the user as it stands.
                    Dim MghUrl As String = "http://domain-service.example/softcilent/userlogin.asp?action=addqd&userid=" & CUSER & "&password=" & CPASS & "&domain=" & ThisDo
                    Dim GetMyO As New GetHtml
                    Dim MghTem As String
                    MghTem = GetMyO.GetHTML(MghUrl, "GB2312")
                    MsgBox(MghTem)
                End If
                Exit Sub

        End Select

    End Sub

    Private Sub NoRegDoBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NoRegDoBox1.MouseDown

        ' A press in the 32x32 top-right corner hides the box, and anywhere else hands the box to
        ' DoDragC.
        If e.X < Me.NoRegDoBox1.Width - 32 Or e.Y > 32 Then
            DoDragC(Me.NoRegDoBox1)
        Else
            Me.NoRegDoBox1._Vistable = False
        End If
    End Sub


    '托盘信息
    Private Sub NotifyIcon1_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseClick
        ' Clicking the tray icon brings the form back into view.
        Me.Show()

    End Sub

    Private Sub NotifyIcon1_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NotifyIcon1.MouseDoubleClick

    End Sub

    ''' <summary>
    ''' The delegate is used for every Invoke from the workers. Its single string carries
    ''' "|"-separated fields.
    ''' </summary>
    Public Delegate Sub DelegateHandler(ByVal str As String)
End Class
