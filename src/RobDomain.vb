''' <summary>
''' A window that loads the user's domain watch list from a server, checks each domain's
''' registration state and web metrics on background threads, and keeps polling the chosen domains,
''' sending a registration request when a status check comes back empty. GetDoList runs on
''' activation and after a domain is added. It aborts the old query threads, stores the
''' "|"-separated list in DoList and RunDoList, and adds one grid row per entry through Invoke. It
''' then starts TsoDomain workers that share the NowDoid counter, and GetMainPr/GetOtrPrs workers.
''' Button1 starts GetDoStgIng threads that rotate through RunDoList under SyncLock ThRob. Every
''' grid or text box update is marshalled to the UI thread as an "index|field|..." string.
''' </summary>
Public Class RobDomain
    Dim myDoCmd As New domain
    Dim Whoislist As String = myDoCmd.WhoisTable
    Dim WhoisArr As Array = Split(Whoislist, "|")
    Dim ThDo As Threading.Thread             '获取执行任务线程
    ''' <summary>
    ''' VB array sizes are upper bounds, so MyTh, ThPv and ThPr each have 11 slots (0..10) and ThRob
    ''' has 21; GetDoList fills all of MyTh but only slots 0..5 of ThPv and ThPr.
    ''' </summary>
    Dim MyTh(10) As Threading.Thread         '查询线程
    Dim ThPv(10) As Threading.Thread         '基本指数查询
    Dim ThPr(10) As Threading.Thread         '收录及反链查询
    Dim ThRob(20) As Threading.Thread        '执行线程
    Dim ThBuild As Threading.Thread          '获取收录线程
    ''' <summary>
    ''' Shared ticket counter that TsoDomain threads advance with Interlocked.Increment; GetDoList
    ''' resets it to 0 before starting new workers.
    ''' </summary>
    Dim NowDoid As Integer = 0
    Dim DCount As Integer = 0
    ''' <summary>
    ''' Split on "|", element 0 is whatever precedes the first separator and is skipped, so domains
    ''' sit at indexes 1..UBound.
    ''' </summary>
    Dim DoList As String = "" '获取任务列表
    Dim InputStr As String = ""
    ''' <summary>
    ''' Set True once GetDoList has loaded; TsoDomain keeps looping only while it is True.
    ''' </summary>
    Dim SingleRun As Boolean = False
    Delegate Sub DelegateHandler(ByVal str As String)
    Dim DoPassWord As String = ""
    Dim RobThNum As Integer = 5   '抢注线程数
    ''' <summary>
    ''' Last RunDoList index taken by a GetDoStgIng thread; read and written only inside SyncLock
    ''' ThRob.
    ''' </summary>
    Dim RobNoNum As Integer = 0
    ''' <summary>
    ''' "|"-prefixed list of domains still being polled; entries are removed as their checks finish
    ''' without "pending".
    ''' </summary>
    Dim RunDoList As String = ""

    ''' <summary>
    ''' Activated fires every time the window regains focus, so the grid is cleared and the whole
    ''' list reloaded on each activation.
    ''' </summary>
    Private Sub RobDomain_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Me.DataGridView2.Rows.Clear()
        ThDo = New Threading.Thread(AddressOf GetDoList)
        ThDo.Start()
    End Sub

    Private Sub RobDomain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label3.Text = "提示：实际抢注速度在监控速度10倍左右，主要是为了使用足够的资源进行抢注，故监控速度稍慢。另，并非线程越多抢注效果越好，效果受网速及客户端计算机性能影响。"
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        Dim FormSet As New FormSet
        FormSet.myFormSet(Me)
        With BodyBox
            .Top = 60
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = (AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right)
        End With
    End Sub

    Dim nowprice As Integer = 0
    Dim xuuprice As Integer = 0
    Dim SelectDomain As String = ""
    ''' <summary>
    ''' Price table looked up by suffix at index i, with the new-registration price at i+1 and the
    ''' renewal price at i+2, both in hundredths; a suffix followed by "2900" gives 29.
    ''' </summary>
    Dim CpList As Array = Split(CPRICE, "|")

    Private Sub GetDoList()
        ' Each previous query thread is aborted and joined so that no old worker writes into rows
        ' of the freshly cleared grid; unset slots are skipped.
        For Each OldTh As Threading.Thread In MyTh.Concat(ThPv).Concat(ThPr) '上次载入的查询线程先停下，新的再开
            If OldTh IsNot Nothing Then OldTh.Abort() : OldTh.Join()
        Next
        NowDoid = 0
        Try
            Dim MyUrl As String = "http://domainhost.example/softcilent/userlogin.asp?action=getqd&userid=" & CUSER & "&password=" & CPASS
            Dim MyGetHtml As New GetHtml
            Dim MyHtml As String = MyGetHtml.GetHTML(MyUrl, "GB2312")
            DoList = MyHtml
            RunDoList = MyHtml
            Dim DoListArr As Array = Split(DoList, "|")
            ' For a response "|a.com|b.cn" this posts "0|a.com" and "1|b.cn", so list index i maps
            ' to grid row i-1.
            For i = 1 To UBound(DoListArr, 1)
                Dim Dnall As String = i - 1 & "|" & DoListArr(i)     '序号|域名
                Dim delegateAgent As New DelegateHandler(AddressOf FillGrid)
                ' Invoke blocks until the UI thread has added the row, keeping grid order equal to
                ' list order.
                Me.Invoke(delegateAgent, Dnall)
            Next
        Catch ex As Exception
        End Try
        ' If the fetch fails, the exception is ignored and the workers below still start on
        ' whatever DoList holds.
        SingleRun = True
        For i = 0 To 10
            MyTh(i) = New Threading.Thread(AddressOf TsoDomain)
            MyTh(i).Start()
        Next
        ' Each GetMainPr and GetOtrPrs thread walks the entire list on its own rather than sharing
        ' a counter.
        For i = 0 To 5
            ThPv(i) = New Threading.Thread(AddressOf GetMainPr)
            ThPv(i).Start()
            ThPr(i) = New Threading.Thread(AddressOf GetOtrPrs)
            ThPr(i).Start()
        Next
    End Sub

    ''' <summary>
    ''' Rows are only appended, so rowid must equal the current row count. Column 13 starts checked,
    ''' which makes Button1 include the domain, and column 14 holds the delete text.
    ''' </summary>
    Private Sub FillGrid(ByVal DoAll As String)
        Dim DoArr As Array = Split(DoAll, "|")
        Dim rowid As Integer = CInt(DoArr(0))
        Dim Dodomain As String = DoArr(1).ToString
        DataGridView2.Rows.Add()
        DataGridView2.Rows(rowid).Cells(0).Value = rowid + 1
        DataGridView2.Rows(rowid).Cells(1).Value = Dodomain
        DataGridView2.Rows(rowid).Cells(2).Value = "等待查询"
        DataGridView2.Rows(rowid).Cells(13).Value = True
        DataGridView2.Rows(rowid).Cells(14).Value = "删除任务"
    End Sub

    Private Sub RobDomain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
    End Sub

    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        ' The action is chosen from the first selected cell rather than from e, so the clicked
        ' cell must also be the selected one.
        Dim DoCol As Integer = DataGridView2.SelectedCells(0).ColumnIndex
        Dim DoRow As Integer = DataGridView2.SelectedCells(0).RowIndex
        Dim DoDomain As String = DataGridView2.Rows(DoRow).Cells(1).Value.ToString
        Dim DoCmd As String = DataGridView2.SelectedCells(0).Value.ToString
        If DoCmd = "删除任务" Then
        End If
        If DoCmd = "未被注册" Then
            Dim DoRol As Double = DataGridView2.SelectedCells(0).RowIndex
            Dim DoClickDomain As String = DataGridView2.Rows(DoRol).Cells(1).Value.ToString
            nowprice = 0
            xuuprice = 0
            ' The part up to and including the first dot is removed to get the suffix, so
            ' "abc.com.cn" becomes "com.cn".
            Dim GetTopName As Object = Replace(DoClickDomain, Strings.Left(DoClickDomain, InStr(DoClickDomain, ".")), "")
            ' If the suffix appears more than once, the last match sets the prices.
            For i = 1 To UBound(CpList, 1)
                If CpList(i) = GetTopName Then
                    nowprice = CInt(CpList(i + 1)) / 100
                    xuuprice = CInt(CpList(i + 2)) / 100
                End If
            Next
            Dim SelectDomain As String = DoClickDomain
            ' A zero price means no table entry matched.
            If Not nowprice > 0 Then
                MsgBox("该域名不再本软件可注册范围内，请返回")
                Exit Sub
            End If
            ' Only prices above 30 open the registration box; a price of 29 shows the rejection
            ' message instead.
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
            Me.NoRegDoBox1._Vistable = True
        End If
        ' Columns 7 to 12 open an external lookup page in the default browser after confirmation.
        Select Case DoCol
            Case 7
                If MsgBox("是否打开网页查看该域名百度指数", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Process.Start("http://www.aizhan.com/baidu/www." & DoDomain & "/")
                End If
            Case 8
                If MsgBox("是否打开网页查看该域名谷歌权重", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Process.Start("http://pr.aizhan.com/?url=www." & DoDomain)
                End If
            Case 9
                If MsgBox("是否打开网页查看该域名百度收录", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Process.Start("http://www.baidu.com/s?wd=" & DoDomain)
                End If
            Case 10
                If MsgBox("是否打开网页查看该域名百度反链", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Process.Start("http://www.baidu.com/s?wd=domain%3A" & DoDomain)
                End If
            Case 11
                If MsgBox("是否打开网页查看该域名谷歌收录", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Process.Start("http://www.google.com.hk/search?client=aff-cs-360chromium&ie=UTF-8&q=site%3A" & DoDomain)
                End If
            Case 12
                If MsgBox("是否打开网页查看该域名备案信息", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Process.Start("http://www.icpchaxun.com/piliang.aspx?domains=" & DoDomain)
                End If
            ' The grid is left empty and the server's reply replaces DoList; rows come back only
            ' when GetDoList runs again.
            Case 14
                If MsgBox("是否确认删除该域名", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.DataGridView2.Rows.Clear()
                    Dim MyUrl As String = "http://domainhost.example/softcilent/userlogin.asp?action=delqd&userid=" & CUSER & "&password=" & CPASS & "&domain=" & DoDomain
                    Dim MyGetHtml As New GetHtml
                    Dim MyHtml As String = MyGetHtml.GetHTML(MyUrl, "GB2312")
                    DoList = MyHtml
                End If
        End Select
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Any failing statement, such as a null cell value or a non-numeric balance reply, is
        ' skipped and execution continues.
        On Error Resume Next
        DoPassWord = Trim(TextBox2.Text)
        If DoPassWord = "" Then
            MsgBox("域名密码为输入，默认密码为12345678，抢注成功后请记得及时改正")
            DoPassWord = "12345678"
            TextBox2.Text = DoPassWord
        End If
        RunDoList = ""
        For i = 0 To DataGridView2.RowCount - 1
            Dim roll As String = DataGridView2.Rows(i).Cells(13).Value.ToString
            Dim doed As String = DataGridView2.Rows(i).Cells(1).Value.ToString
            If CBool(roll) = True Then
                RunDoList = RunDoList & "|" & doed
            Else
                ' For "|a.com|a.com.cn", removing a.com pads to "|a.com|a.com.cn|", replaces
                ' "|a.com|" with "|" to get "|a.com.cn|", and the next line trims the added bar.
                RunDoList = Replace(RunDoList & "|", "|" & doed & "|", "|") '整项去掉，a.com 不动 a.com.cn
                RunDoList = Strings.Left(RunDoList, Len(RunDoList) - 1)
            End If
        Next
        ' Repeated removal and concatenation can leave empty items, and these are collapsed here.
        While InStr(RunDoList, "||") <> 0
            RunDoList = Replace(RunDoList, "||", "|")
        End While
        Dim MakeAllCost As Integer = 0
        Dim GetDoList As Array = Split(RunDoList, "|")
        Dim GetTrow As Integer = UBound(GetDoList, 1)
        Dim DoRow As Integer = 0
        For i = 1 To GetTrow
            Application.DoEvents()
            Dim GetDomain As String = GetDoList(i)
            ' Fragments of three characters or fewer are not priced.
            If Len(GetDomain) > 3 Then
                Dim GetTopName As String = Replace(GetDomain, Strings.Left(GetDomain, InStr(GetDomain, ".")), "")
                For d = 1 To UBound(CpList, 1)
                    If CpList(d) = GetTopName Then
                        nowprice = CInt(CpList(d + 1)) / 100
                    End If
                Next
                ' MakeAllCost adds one first-year price per domain, so two domains at 29 give 58.
                MakeAllCost = MakeAllCost + nowprice
            End If
        Next
        Dim Urlgetmoney As Object = "http://domainhost.example/softcilent/userlogin.asp?action=u_yue&userid=" & CUSER
        Dim GetUrlMeth As New GetHtml
        ' The balance reply is in hundredths, like the price table.
        Dim iMyYue As Integer = CInt(GetUrlMeth.GetHTML(Urlgetmoney, "GB2312")) / 100
        ' When SoftBuy is set, the balance check is skipped.
        If SoftBuy = False Then
            If iMyYue < MakeAllCost Then
                Dim Alerstr As String = "你当前选择了" & GetTrow & "个抢注任务，需要支付" & MakeAllCost & "元预付金，你现在的账户余额为" & iMyYue & "元，请充值后继续或者放弃部分抢注任务。" & vbCrLf & "正版付费用户只要保证账户余额不低于55元即无此限制。"
                MsgBox(Alerstr)
                Exit Sub
            End If
        End If
        ' Bounds are inclusive, so the default RobThNum of 5 starts six threads in ThRob(0..5);
        ' threads from an earlier click keep running.
        For i = 0 To RobThNum
            ThRob(i) = New Threading.Thread(AddressOf GetDoStgIng)
            ThRob(i).Start()
        Next

    End Sub

    Private Sub TsoDomain()
        ' The list is split once at thread start, so later changes to DoList are not seen by this
        ' worker.
        Dim ListArr As Array = Split(DoList, "|")
        On Error Resume Next
        ' Under Mono On Error Resume Next swallows GetDoList's abort, so the loop ends on it.
        While SingleRun = True AndAlso (Threading.Thread.CurrentThread.ThreadState And Threading.ThreadState.AbortRequested) = 0
            Threading.Thread.Sleep(100)
            ' Increment returns a distinct value to each thread; Do1 is the 1-based list index and
            ' Dorowid is its grid row.
            Dim Do1 As Integer = Threading.Interlocked.Increment(NowDoid) '一次只有一个线程取号
            Dim Dorowid As Integer = Do1 - 1
            Application.DoEvents()
            ' A thread exits once it draws a number past the end, so every worker stops after the
            ' list is used up.
            If Do1 > UBound(ListArr, 1) Then
                Exit Sub
            End If
            Dim DoDomain As String = ListArr(Do1)
            Dim RegAnswer As String = myDoCmd.DoMainIsReg(DoDomain)
            Dim RegSta As String = "未被注册"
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
                ' A registered answer is read as update time, creation time and expiry time in
                ' fields 0, 1 and 2, and each field may carry its own error marker.
                Dim DoArry As Array = Split(RegAnswer, "|")
                If UBound(DoArry, 1) >= 2 Then
                    CrTime = DoArry(1)
                    If CrTime <> "CRERR" Then
                        Dim aTime As Date = CrTime
                        CrTime = Format(aTime, "yyyy年MM月dd日")
                    Else
                        CrTime = "获取失败"
                    End If
                    UpTime = DoArry(0)
                    If UpTime <> "UPERR" Then
                        Dim aTime As Date = UpTime
                        UpTime = Format(aTime, "yyyy年MM月dd日")
                    Else
                        UpTime = "获取失败"
                    End If
                    ExTime = DoArry(2)
                    If ExTime <> "EXERR" Then
                        Dim aTime As Date = ExTime
                        ExTime = Format(aTime, "yyyy年MM月dd日")
                    Else
                        ExTime = "获取失败"
                    End If
                Else
                    CrTime = "未知"
                    UpTime = "未知"
                    ExTime = "未知"
                End If
            End If
            ' GridViewCmd2 reads the first five fields in this order; the trailing domain is not
            ' used there.
            Dim DoneAll As String = Dorowid & "|" & RegSta & "|" & CrTime & "|" & UpTime & "|" & ExTime & "|" & DoDomain
            Dim delegateAgent As New DelegateHandler(AddressOf Me.GridViewCmd2)
            Me.Invoke(delegateAgent, DoneAll)
        End While
    End Sub

    Private Sub GridViewCmd2(ByVal Dnall As String)
        ' If the grid was cleared meanwhile, the row indexes fail and the writes are skipped.
        On Error Resume Next
        Dim mDnall As Array = Split(Dnall, "|")
        Dim DoRowid As Double = mDnall(0)
        Dim RegSta As String = mDnall(1)
        Dim CrTime As String = mDnall(2)
        Dim UpTime As String = mDnall(3)
        Dim ExTime As String = mDnall(4)
        DataGridView2.Rows(DoRowid).Cells(2).Value = "查询结束"
        DataGridView2.Rows(DoRowid).Cells(3).Value = RegSta
        ' Blue marks the state text that CellContentClick treats as registrable.
        If RegSta = "未被注册" Then
            DataGridView2.Rows(DoRowid).Cells(3).Style.ForeColor = Color.Blue
        End If
        DataGridView2.Rows(DoRowid).Cells(4).Value = CrTime
        DataGridView2.Rows(DoRowid).Cells(5).Value = UpTime
        DataGridView2.Rows(DoRowid).Cells(6).Value = ExTime
    End Sub

    Private Sub GetDoStgIng()
        ' The loop ends once RunDoList is shorter than three characters, e.g. empty or a lone "|".
        While Len(RunDoList) >= 3
            Dim GetDoList As Array, RobNo As Integer
            ' The ThRob array object is the lock shared by all polling threads for taking a
            ' number, logging and editing the list.
            SyncLock ThRob '一次只有一个线程取号、写日志、改列表
                GetDoList = Split(RunDoList, "|")
                Dim GetTrow As Integer = UBound(GetDoList, 1)
                If GetTrow < 1 Then Exit While '别的线程刚去掉了最后一项
                ' Round robin: with three entries and RobNoNum 3, RobNo becomes 4, wraps to 1, and
                ' is stored for the next thread.
                RobNo = RobNoNum + 1     '准备执行下一项
                If RobNo > GetTrow Then
                    RobNo = 1
                End If
                RobNoNum = RobNo
            End SyncLock
            ' GetDoList is this thread's own snapshot, so another thread may already have removed
            ' GetDomain; the later removal is then a no-op.
            Dim GetDomain As String = GetDoList(RobNo)
            Dim DoResult As String = myDoCmd.GetStatus(GetDomain)
            ' An empty status is taken as a dropped domain. Registration is requested, and
            ' "pending" in the text keeps the domain in RunDoList to be polled again.
            If DoResult = "" Then
                DoResult = "好机会，该域名已经被删除，已经发送注册请求，神给我力量吧。pending"
                DoRegFn(GetDomain)
            End If
            SyncLock ThRob
                RobLog = RobLog & vbCrLf & "::::" & GetDomain & "::::" & DoResult
                ' Only the last 600 characters of the log are kept.
                If RobLog.Length > 600 Then
                    RobLog = Strings.Right(RobLog, 600)
                End If
            End SyncLock
            Dim delegateAgentLog As New DelegateHandler(AddressOf RobLogPrint)
            Me.Invoke(delegateAgentLog, RobLog)
            ' Any result without "pending" removes the domain as a whole item, using the same
            ' padding as Button1.
            If InStr(DoResult, "pending") <= 0 Then
                SyncLock ThRob
                    RunDoList = Replace(Replace(RunDoList & "|", "|" & GetDomain & "|", "|"), "。pending", "") '整项去掉，a.com 不动 a.com.cn
                    RunDoList = Strings.Left(RunDoList, Len(RunDoList) - 1)
                End SyncLock
            End If
        End While
    End Sub

    Dim RobLog As String = ""

    ''' <summary>
    ''' Unlike the other requests, this one sends an MD5X hash of CPASS. It asks for a one-year
    ''' registration with the password from TextBox2.
    ''' </summary>
    Private Sub DoRegFn(ByVal Tdomain As String)
        Dim UrlStr As String = "http://domainhost.example/softcilent/domain_reg.asp?action=softdoreg&userid=" & CUSER & "&password=" & MD5X(CPASS, 32) & "&domain=" & Tdomain & "&years=1&dopwd=" & DoPassWord
        Dim GetUrlstr As New GetHtml
        Dim GetDoResult As String = GetUrlstr.GetHTML(UrlStr, "GB2312")
        ' The reply is appended to TextBox3, and the next RobLogPrint call replaces the box with
        ' RobLog.
        Me.Invoke(New MethodInvoker(Sub() TextBox3.Text = TextBox3.Text & vbCrLf & "::::" & Tdomain & "::::" & GetDoResult)) '注册在抢注线程上做，界面不卡
    End Sub

    Private Sub RobLogPrint(ByVal PrinStr As String)
        Application.DoEvents()
        TextBox3.Text = PrinStr
        ' Moving the caret to the end and scrolling keeps the newest log line visible.
        TextBox3.SelectionStart = PrinStr.Length
        TextBox3.ScrollToCaret()
    End Sub

    Private Sub GetMainPr()
        Try
            Dim DoNum = 0
            ' DoList is re-split on each pass, so the bound follows the current list; an
            ' exception, including an abort, ends the thread silently.
            While DoNum < UBound(Split(DoList, "|"), 1) '任务列表有几项查几项
                DoNum = DoNum + 1
                Application.DoEvents()
                Dim DoRc As Array = Split(DoList, "|")
                Dim MyDomain As String = Trim(DoRc(DoNum))
                If MyDomain = "" Then
                    Threading.Thread.Sleep(100)
                    Continue While
                End If
                Dim MyGetBdInc As Object = GetDoOtr.GETOTPR(MyDomain)
                Dim MyGetBd As Object = GetDoOtr.GETBDPR(MyDomain)
                ' The payload is row|GETOTPR result|GETBDPR result|domain and is unpacked by
                ' GridViewCmd3.
                Dim gdoprint As String = DoNum - 1 & "|" & MyGetBdInc & "|" & MyGetBd & "|" & MyDomain
                Dim delegateAgent As New DelegateHandler(AddressOf Me.GridViewCmd3)
                Me.Invoke(delegateAgent, gdoprint)
                Threading.Thread.Sleep(100)
            End While
        Catch ex As Exception
        End Try
    End Sub

    Private Sub GetOtrPrs()
        Try
            Dim DoNum = 0
            While DoNum < UBound(Split(DoList, "|"), 1) '任务列表有几项查几项
                DoNum = DoNum + 1
                Application.DoEvents()
                Dim DoRc As Array = Split(DoList, "|")
                Dim MyDomain As String = Trim(DoRc(DoNum))
                If MyDomain = "" Then
                    Threading.Thread.Sleep(100)
                    Continue While
                End If
                Dim MyGetGgPr As Object = GetDoOtr.GETGGPR(MyDomain)
                Dim MyGetIcp As Object = GetDoOtr.GETBAVAl(MyDomain, 1)
                ' The payload is row|GETGGPR result|GETBAVAl result; GridViewCmd4 writes these to
                ' columns 8 and 12.
                Dim gdoprint As String = DoNum - 1 & "|" & MyGetGgPr & "|" & MyGetIcp
                Dim delegateAgent As New DelegateHandler(AddressOf Me.GridViewCmd4)
                Me.Invoke(delegateAgent, gdoprint)
                Threading.Thread.Sleep(100)
            End While
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Fields are written to columns 7, 9, 10 and 11 of the row given in field 0.
    ''' </summary>
    Private Sub GridViewCmd3(ByVal Dnall As String)
        Application.DoEvents()
        Dim mDnall As Array = Split(Dnall, "|")
        Dim DoRowid As Double = mDnall(0)
        Dim BdInc As String = mDnall(1)
        Dim BdLink As String = mDnall(2)
        Dim GgInc As String = mDnall(3)
        Dim BdPr As String = mDnall(4)
        DataGridView2.Rows(DoRowid).Cells(7).Value = BdPr
        DataGridView2.Rows(DoRowid).Cells(9).Value = BdInc
        DataGridView2.Rows(DoRowid).Cells(10).Value = BdLink
        DataGridView2.Rows(DoRowid).Cells(11).Value = GgInc
    End Sub

    Private Sub GridViewCmd4(ByVal Dnall As String)
        Application.DoEvents()
        Dim mDnall As Array = Split(Dnall, "|")
        Dim DoRowid As Double = mDnall(0)
        Dim GgPr As String = mDnall(1)
        Dim IcpInfo As String = mDnall(2)
        DataGridView2.Rows(DoRowid).Cells(8).Value = GgPr
        DataGridView2.Rows(DoRowid).Cells(12).Value = IcpInfo
    End Sub

    Private Sub NoRegDoBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NoRegDoBox1.MouseDown
        ' Only a press in the top-right 32x32 corner hides the box; with width 300, (280,10) hides
        ' it and (100,10) starts a drag.
        If e.X < Me.NoRegDoBox1.Width - 32 Or e.Y > 32 Then
            DoDragC(Me.NoRegDoBox1)
        Else
            Me.NoRegDoBox1._Vistable = False
        End If
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' The new count is used only on the next Button1 click; without SoftBuy it is capped at 5.
        RobThNum = Me.TrackBar1.Value
        If Not SoftBuy Then
            If RobThNum > 5 Then
                MsgBox("多线程抢注域名极度占用服务器资源，非VIP用户只能使用5线程抢注，请谅解。")
                RobThNum = 5
                TrackBar1.Value = 5
            End If
        End If
        Label1.Text = "线程数：" & RobThNum
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Input is lowercased but not trimmed, so whitespace alone passes the empty check.
        Dim RobDomain As String = LCase(TextBox1.Text)
        If RobDomain = "" Then
            MsgBox("域名输入为空，请核实")
            TextBox1.Text = ""
            Exit Sub
        End If
        Dim AddUrl As String = "http://domainhost.example/softcilent/userlogin.asp?action=addqd&userid=" & CUSER & "&password=" & CPASS & "&domain=" & RobDomain
        Dim GetUrlMeth As New GetHtml
        ' The server's reply is ignored, and the grid is then cleared and rebuilt by a fresh
        ' GetDoList thread.
        GetUrlMeth.GetHTML(AddUrl, "GB2312")
        DataGridView2.Rows.Clear()
        ThDo = New Threading.Thread(AddressOf GetDoList)
        ThDo.Start()
        TextBox1.Text = ""
    End Sub
End Class
