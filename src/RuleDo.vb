' Expands a pattern typed by the user into every combination of name pieces and suffixes, lists
' each combination as a grid row, and checks each one's registration status on worker threads.
' Button1_Click resets state and starts AllRun on a builder thread, waits one second, then starts
' eleven TsoDomain workers. AllRun adds each row on the UI thread and then appends "#row|name" to
' the shared RunDoList string. Workers take the leftmost entry under QueueLock, look it up through
' myDoCmd and post the result back with Invoke. Names shown as free go to NoDoList, from where
' they can be priced against CpList, passed to NoRegDoBox1 or saved to a text file.
Imports System.Threading
Public Class RuleDo
    Dim myDoCmd As New domain
    Dim Whoislist As String = myDoCmd.WhoisTable
    Dim WhoisArr As Array = Split(Whoislist, "|")

    ''' <summary>
    ''' Eleven worker slots, indexes 0 to 10. TsoDomain compares the finished-worker count with
    ''' UBound(MyTh) + 1.
    ''' </summary>
    Dim MyTh(10) As Thread
    Dim BuTh As Thread
    ''' <summary>
    ''' Number of names built so far in the current run. Each new name takes NowDoid - 1 as its
    ''' zero-based grid row.
    ''' </summary>
    Dim NowDoid As Integer = 0
    ''' <summary>
    ''' Workers that have left their loop this run, raised with Interlocked.Increment.
    ''' </summary>
    Dim DCount As Integer = 0
    Dim InputStr As String
    ''' <summary>
    ''' Product of the number of alternatives at each position, e.g. 3 pieces times 2 suffixes gives
    ''' 6. It is reset to 1 before each run.
    ''' </summary>
    Dim AllDoNums As Double = 1
    Dim nowprice As Integer = 0
    Dim xuuprice As Integer = 0
    Dim SelectDomain As String = ""
    ''' <summary>
    ''' Price table read as a suffix followed by its two prices in hundredths. Both price lookups
    ''' below scan it from index 1 onward.
    ''' </summary>
    Dim CpList As Array = Split(CPRICE, "|")
    Dim BuildRun As Boolean = False '构造是否已经完成开始查询
    Dim GridRunNum As Integer = 0 '「网格控件是否开始查询中」，，，可以用于数据是否能排序
    ''' <summary>
    ''' Pending names as a string of '#row|name' entries, e.g. '#0|a.com#1|a.cn'. AllRun appends to
    ''' it and TsoDomain consumes it from the left.
    ''' </summary>
    Dim RunDoList As String = ""
    '构造线程和查询线程改 RunDoList 时共用的锁
    Dim QueueLock As New Object

    Public Delegate Sub DelegateHandler(ByVal str As String)

    ''' <summary>
    ''' Places BodyBox 270 pixels from the left and 60 from the top and anchors it on all sides so
    ''' it grows with the form. Maximizing is capped at the working area, so the taskbar stays
    ''' visible.
    ''' </summary>
    Private Sub RuleDo_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim FSet As New FormSet
        FSet.myFormSet(Me)
        With BodyBox
            .Top = 60
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
        End With
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
    End Sub
    ''' <summary>
    ''' Runs on the builder thread. The converted input is split on '|' into positions, and each
    ''' position is split on ',' into its alternatives. These are stored in InArr, where an empty
    ''' string marks the end of a list. LenArray then works like an odometer of current indexes,
    ''' with the last position turning fastest. BuildRun is cleared at the end whether or not the
    ''' input validated, which lets workers stop once the queue drains.
    ''' </summary>
    Public Sub AllRun()
        Dim PreStr As String = ""
        Dim PreStr2 As String = ""
        Dim LenArray(70) As Integer
        Dim InArr(70, 70) As String
        Dim StrArray As Array
        Dim INDoCount As Integer = 0
        Dim INPartArr As Array
        Dim ChgStr As String = myDoCmd.ChgStr(InputStr)
        If myDoCmd.validate(ChgStr) = True Then
            INPartArr = Split(ChgStr, "|")
            '[163,baidu,sina][数字]
            INDoCount = UBound(INPartArr)
            ' Each position keeps room for 70 alternatives. The loop below blanks the first 70 so
            ' that any unused slot reads as the end marker.
            ReDim InArr(INDoCount, 70)
            For mnk = 0 To INDoCount
                For nmk = 0 To 69
                    InArr(mnk, nmk) = ""
                Next
            Next
            ReDim LenArray(INDoCount)
            For mk = 0 To INDoCount
                Application.DoEvents()
                LenArray(mk) = 0
                StrArray = Split(INPartArr(mk), ",")
                AllDoNums = AllDoNums * (UBound(StrArray) + 1)

                For i = 0 To UBound(StrArray)
                    InArr(mk, i) = StrArray(i)
                Next
            Next

            ' Runs until the first position has gone past its last alternative, which is the carry
            ' out of the whole odometer.
            Do While InArr(0, LenArray(0)) <> ""
                Application.DoEvents()
                PreStr = ""
                For j = 0 To INDoCount
                    Application.DoEvents()
                    If InArr(j, LenArray(j)) <> "" Then
                        PreStr = PreStr & InArr(j, LenArray(j))
                    Else
                        PreStr = ""
                        ' Guards LenArray(j - 1); position 0 has already been checked by the loop
                        ' condition.
                        If j < 1 Then
                            Exit For

                        End If
                        For js = j To INDoCount
                            LenArray(js) = 0 '将计数归零
                        Next
                        LenArray(INDoCount) = -1
                        LenArray(j - 1) = LenArray(j - 1) + 1
                        Exit For
                    End If

                Next
                ' Advances the last position for the next pass. After a carry, this turns its -1
                ' back into 0.
                LenArray(INDoCount) = LenArray(INDoCount) + 1
                If PreStr <> "" Then
                    NowDoid = NowDoid + 1
                    Dim RowId As Integer = NowDoid - 1
                    Dim CHID As String = RowId & "|" & PreStr
                    Me.Invoke(New DelegateHandler(AddressOf GridViewCmd3), CHID)
                    '先有行再入队，查询线程才不会写到还没有的行
                    SyncLock QueueLock
                        RunDoList = RunDoList & "#" & CHID
                    End SyncLock
                End If
                ' Pauses 10 ms per pass, so building 1,000 names takes at least 10 seconds.
                Thread.Sleep(10)
            Loop

        End If
        BuildRun = False

    End Sub
    ''' <summary>
    ''' Starts a run: disables sorting, stops any threads from the previous run, clears the grid,
    ''' expands the keyword tokens in TextBox1 into comma lists, and joins the pattern with the
    ''' suffix list as '&lt;pattern&gt;][&lt;suffixes&gt;'. BuildRun is set True before any worker
    ''' starts, so workers don't leave while the builder has not yet queued anything.
    ''' </summary>
    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        GridRunNum = 0
        BuildRun = True
        For i = 0 To DataGridView2.ColumnCount - 0
            On Error Resume Next
            DataGridView2.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        On Error Resume Next
        ' With On Error Resume Next active, an Abort on a thread that was never created is skipped
        ' and the loop goes on.
        BuTh.Abort()
        For i = 0 To 10
            MyTh(i).Abort()
        Next

        DataGridView2.Rows.Clear()
        Dim sds As String = MoreDos1.MySelDoList '".com|.cn|"
        ' Turns the '|'-separated suffix list into a comma list, e.g. '.com|.cn|' becomes
        ' '.com,.cn,'.
        sds = Replace(sds, "|", ",")
        Dim InAraInfo As String = TextBox1.Text
        ' Keywords become comma lists: 数字 the ten digits, 全部 and 随机 letters, digits and hyphen, 字母
        ' the 26 letters, 声母 and 韵母 pinyin initials and finals.
        InAraInfo = Replace(InAraInfo, "数字", "0,1,2,3,4,5,6,7,8,9")
        InAraInfo = Replace(InAraInfo, "全部", "a,b,c,d,e,f,g,h,i,j,k,l,m,n,o,p,q,r,s,t,u,v,w,x,y,z,0,1,2,3,4,5,6,7,8,9,-")
        InAraInfo = Replace(InAraInfo, "随机", "a,b,c,d,e,f,g,h,i,j,k,l,m,n,o,p,q,r,s,t,u,v,w,x,y,z,0,1,2,3,4,5,6,7,8,9,-") '用as作随机
        InAraInfo = Replace(InAraInfo, "字母", "a,b,c,d,e,f,g,h,i,j,k,l,m,n,o,p,q,r,s,t,u,v,w,x,y,z")
        InAraInfo = Replace(InAraInfo, "声母", "b,p,m,f,d,t,n,l,g,k,h,j,q,x,z,c,s,r,zh,ch,sh")
        InAraInfo = Replace(InAraInfo, "韵母", "a,o,e,i,u,v,ai,ei,ui,ao,ou,iu,ie,ve,er,an,en,in,un,ang,eng,ing,ong,ian")
        InputStr = InAraInfo & "][" & sds

        NowDoid = 0
        DCount = 0
        AllDoNums = 1
        '上一次没查完的项不带到这一次
        SyncLock QueueLock
            RunDoList = ""
        End SyncLock
        BuTh = New Threading.Thread(AddressOf AllRun)
        BuTh.Start()
        Dim StartTime As Date = Now()
        Dim NowTime As Date = Now()

        ' Busy-waits one second so the builder has queued names before the workers start. A worker
        ' leaves its loop once RunDoList is three characters or shorter and BuildRun is False.
        Do While Math.Abs(DateDiff(DateInterval.Second, StartTime, NowTime)) < 1
            Application.DoEvents()
            NowTime = Now()
        Loop
        ' Eleven workers share RunDoList, and each one ends on its own once the queue is short and
        ' BuildRun is False.
        For i = 0 To 10
            MyTh(i) = New Threading.Thread(AddressOf TsoDomain)
            MyTh(i).Start()
        Next
    End Sub
    ''' <summary>
    ''' Worker loop. On Error Resume Next at the top means a statement that throws is skipped and
    ''' execution goes on with the next one, so one bad entry does not end the worker. Each pass
    ''' peeks at the queue without the lock and then claims the leftmost entry under QueueLock. It
    ''' marks that row as in progress, looks the name up and writes the result to the row.
    ''' </summary>
    Private Sub TsoDomain()
        On Error Resume Next
        Dim Del As DelegateHandler
        Dim Del2 As DelegateHandler
        Do While Len(RunDoList) > 3 Or BuildRun = True
            Application.DoEvents()
            Dim RGL As String = RunDoList & "#"
            If Len(RGL) >= 3 Then

                Dim DonameList As String
                Dim RegAnswer As String
                Dim I1 As Integer, I2 As Integer
                Dim strReg As String
                ' Searching from position 3 skips the entry's own leading '#'. With RGL
                ' '#0|a.com#1|a.cn#' the next '#' is at 9, so DonameList is '#0|a.com'. The '#'
                ' appended to RGL supplies the end for the last entry.
                I1 = InStr(3, RGL, "#")
                DonameList = Microsoft.VisualBasic.Left(RGL, I1 - 1)
                If Len(DonameList) >= 3 Then

                    SyncLock QueueLock
                        '别的线程已取走这一项时，不再查它
                        If InStr(RunDoList, DonameList) <> 1 Then Continue Do
                        RunDoList = Replace(RunDoList, DonameList, "")
                    End SyncLock


                    Dim doIp As Array = Split(DonameList, "|")
                    ' The row index is parsed as a number and carried back as a string, because
                    ' the grid delegates take a string.
                    Dim Doid As String = CDbl(Replace(doIp(0), "#", ""))
                    Dim Donl As String = Trim(doIp(1))


                    ' Names shorter than three characters are dropped without a lookup; the entry
                    ' has already been removed from the queue.
                    If Len(Donl) >= 3 Then

                        Del = New DelegateHandler(AddressOf GridViewCmd1)
                        Me.Invoke(Del, Doid)

                        RegAnswer = myDoCmd.DoMainIsReg(Donl)
                        Dim rtn As String = "no"
                        Dim regt As String = "未知"
                        Dim uprt As String = "未知"
                        Dim odut As String = "未知"

                        ' DoMainIsReg returns "no" for a free name. Otherwise the fields are read
                        ' in order as update date, registration date and expiry date. UPERR, CRERR
                        ' or EXERR stands in place of a date that could not be read. If fewer than
                        ' three fields come back, all three dates stay 未知. An empty answer is a failed
                        ' lookup.
                        If RegAnswer = "no" Then
                            rtn = "未被注册"
                        ElseIf RegAnswer = "" Then
                            rtn = "获取失败"
                        Else
                            rtn = "已被注册"
                            Dim TimeArr As Array = Split(RegAnswer, "|")
                            If UBound(TimeArr) >= 2 Then

                                regt = TimeArr(1)
                                If regt <> "CRERR" Then
                                    Dim regt1 As Date = regt
                                    regt = Format(regt1, "yyyy年MM月dd日")
                                Else
                                    regt = "获取失败"
                                End If
                                uprt = TimeArr(0)
                                If uprt <> "UPERR" Then
                                    Dim uprt1 As Date = uprt
                                    uprt = Format(uprt1, "yyyy年MM月dd日")
                                Else
                                    uprt = "获取失败"
                                End If
                                odut = TimeArr(2)
                                If odut <> "EXERR" Then
                                    Dim odut1 As Date = odut
                                    odut = Format(odut1, "yyyy年MM月dd日")
                                Else
                                    odut = "获取失败"
                                End If
                            Else
                                regt = "未知"
                                uprt = "未知"
                                odut = "未知"
                            End If
                        End If

                        ' Result record 'row|status|registered|updated|expires|name', the layout
                        ' that GridViewCmd2 splits.
                        strReg = Doid & "|" & rtn & "|" & regt & "|" & uprt & "|" & odut & "|" & Donl
                        Del2 = New DelegateHandler(AddressOf GridViewCmd2)
                        Me.Invoke(Del2, strReg)
                        Thread.Sleep(10)

                    Else
                        Thread.Sleep(100)
                    End If
                Else
                    Thread.Sleep(100)
                End If

            Else
                Thread.Sleep(100)
            End If

        Loop
        ' Setting this lets header clicks turn on sorting. Rows are addressed by index while a run
        ' is active, so sorting earlier would send results to the wrong rows. DCount counts the
        ' workers that have ended; only the last one sets it.
        If Threading.Interlocked.Increment(DCount) = UBound(MyTh) + 1 Then GridRunNum = 1 '说明完全结束查询
    End Sub
    ''' <summary>
    ''' Runs on the UI thread through Invoke. Para is the row index as text, and column 2 holds the
    ''' status.
    ''' </summary>
    Private Sub GridViewCmd1(ByVal Para As String)
        Application.DoEvents()
        Dim t1 As Double
        t1 = Para
        DataGridView2.Rows(t1).Cells(2).Value = "正在查询"
    End Sub
    ''' <summary>
    ''' Applies a worker's result: column 2 gets the status, column 3 the registration state, and
    ''' columns 4 to 6 the registered, updated and expiry dates. A name shown as free is coloured
    ''' blue and added to NoDoList.
    ''' </summary>
    Private Sub GridViewCmd2(ByVal Dnall As String)
        Application.DoEvents()
        Dim DoneStr As Array = Split(Dnall, "|")
        Dim t1 As Double = DoneStr(0)
        Dim RegSta As String = DoneStr(1)
        Dim CrTime As String = DoneStr(2)
        Dim UpTime As String = DoneStr(3)
        Dim ExTime As String = DoneStr(4)
        Dim DoName As String = DoneStr(5)

        DataGridView2.Rows(t1).Cells(2).Value = "查询结束"
        DataGridView2.Rows(t1).Cells(3).Value = RegSta
        If RegSta = "未被注册" Then
            DataGridView2.Rows(t1).Cells(3).Style.ForeColor = Color.Blue
            NoDoList.Items.Add(DoName)

        End If
        DataGridView2.Rows(t1).Cells(4).Value = CrTime
        DataGridView2.Rows(t1).Cells(5).Value = UpTime
        DataGridView2.Rows(t1).Cells(6).Value = ExTime

    End Sub
    ''' <summary>
    ''' Creates or refills the row for a newly built name. Rows arrive in index order from the
    ''' single builder, so adding one row when the index reaches Rows.Count keeps index and row in
    ''' step. Column 0 shows the 1-based number.
    ''' </summary>
    Private Sub GridViewCmd3(ByVal Dnall As String)
        On Error Resume Next
        Application.DoEvents()
        Dim DoneStr As Array = Split(Dnall, "|")
        Dim t1 As Double = DoneStr(0)
        Dim DoName As String = DoneStr(1)
        If t1 >= DataGridView2.Rows.Count Then
            DataGridView2.Rows.Add()
        End If
        DataGridView2.Rows(t1).Cells(0).Value = t1 + 1
        DataGridView2.Rows(t1).Cells(1).Value = DoName
        DataGridView2.Rows(t1).Cells(2).Value = "等待查询"
        DataGridView2.Rows(t1).Cells(3).Value = "未知"
        DataGridView2.Rows(t1).Cells(4).Value = "未知"
        DataGridView2.Rows(t1).Cells(5).Value = "未知"
        DataGridView2.Rows(t1).Cells(6).Value = "未知"
    End Sub
    ''' <summary>
    ''' Returns the name in column 1 of the given row index.
    ''' </summary>
    Private Function GetDomain(ByVal Dpara As String)
        Return DataGridView2.Rows(Dpara).Cells(1).Value
    End Function


    Private Sub NoRegDoBox1_Load(sender As System.Object, e As System.EventArgs) Handles NoRegDoBox1.Load

    End Sub

    ''' <summary>
    ''' A press outside the 32 by 32 area at the top right corner drags the panel; a press inside it
    ''' sets _Vistable to False.
    ''' </summary>
    Private Sub NoRegDoBox1_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles NoRegDoBox1.MouseDown
        If (e.X < NoRegDoBox1.Width - 32) Or (e.Y > 32) Then
            DoDragC(Me.NoRegDoBox1)

        Else
            NoRegDoBox1._Vistable = False
        End If
    End Sub

    ''' <summary>
    ''' Goes on only for a click on a status cell reading 未被注册. The suffix is the name without its
    ''' first label, so 'abc.com.cn' gives 'com.cn'. It is looked up in CpList, and the two fields
    ''' after a match, divided by 100, give nowprice and xuuprice; with several matches the last one
    ''' wins. A price of 0 means no match, and only prices above 30 fill NoRegDoBox1 and show it.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next
        Dim tv1 As String = DataGridView2.SelectedCells(0).Value.ToString
        Dim nowRw As Double
        If tv1 = "未被注册" Then
            nowRw = DataGridView2.SelectedCells(0).RowIndex
            Dim DM As String = DataGridView2.Rows(nowRw).Cells(1).Value.ToString
            nowprice = 0
            xuuprice = 0
            Dim DD As Object = Replace(DM, Microsoft.VisualBasic.Left(DM, InStr(DM, ".")), "")
            For lkk = 1 To UBound(CpList)
                If CpList(lkk) = DD Then
                    ' The division yields a Double that is rounded on assignment to the Integer
                    ' field, e.g. '5550' gives 55.5 and then 56.
                    nowprice = CInt(CpList(lkk + 1)) / 100
                    xuuprice = CInt(CpList(lkk + 2)) / 100
                End If
            Next
            Dim domain = DM
            If nowprice <= 0 Then
                MsgBox("该域名不再本软件可注册范围内，请返回")
                Exit Sub
            End If
            If nowprice > 30 Then
                NoRegDoBox1._DomainInfo = "注册" & domain & "，单价：" & nowprice & "元"
                NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
                NoRegDoBox1._NewPrice = nowprice
                NoRegDoBox1._RePrice = xuuprice
                NoRegDoBox1._ThisDomain = domain
            Else
                MsgBox("该域名不在本站可注册域名范围内")
                Exit Sub
            End If
            NoRegDoBox1._Vistable = True
        End If
    End Sub

    ''' <summary>
    ''' Same pricing and display as the grid click, but the name comes from the selected list item.
    ''' </summary>
    Private Sub NoDoList_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles NoDoList.SelectedIndexChanged
        SelectDomain = NoDoList.SelectedItem.ToString
        nowprice = 0
        xuuprice = 0
        Dim DD As Object = Replace(SelectDomain, Microsoft.VisualBasic.Left(SelectDomain, InStr(SelectDomain, ".")), "")
        For lkk = 1 To UBound(CpList)
            If CpList(lkk) = DD Then
                nowprice = CInt(CpList(lkk + 1)) / 100
                xuuprice = CInt(CpList(lkk + 2)) / 100
            End If
        Next
        Dim domain = SelectDomain
        If nowprice <= 0 Then
            MsgBox("该域名不再本软件可注册范围内，请返回")
            Exit Sub
        End If
        If nowprice > 30 Then
            NoRegDoBox1._DomainInfo = "注册" & domain & "，单价：" & nowprice & "元"
            NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
            NoRegDoBox1._NewPrice = nowprice
            NoRegDoBox1._RePrice = xuuprice
            NoRegDoBox1._ThisDomain = domain
        Else
            MsgBox("该域名不在本站可注册域名范围内")
            Exit Sub
        End If
        NoRegDoBox1._Vistable = True
    End Sub

    Private Sub ClearNodo_Click(sender As System.Object, e As System.EventArgs) Handles ClearNodo.Click
        NoDoList.Items.Clear()
    End Sub

    ''' <summary>
    ''' Saving is only for SoftBuy users. Items are joined with CRLF and written to a file named by
    ''' TIMEFILE() in the 规则查询未注册域名 folder below the program's folder.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        If SoftBuy = False Then
            MsgBox("非VIP用户无法保存未注册列表")
            Exit Sub
        End If
        On Error Resume Next
        Dim rmstr As String = ""
        For i = 0 To NoDoList.Items.Count
            Application.DoEvents()
            If rmstr = "" Then
                rmstr = NoDoList.Items(i).ToString
            Else
                rmstr = rmstr & vbCrLf & NoDoList.Items(i).ToString
            End If
        Next
        Dim TxtPath As String = Application.StartupPath & "\规则查询未注册域名\" & TIMEFILE()
        RemDolist(TxtPath, rmstr)
        MsgBox("文件保存成功，路径为：" & TxtPath)
    End Sub
    ''' <summary>
    ''' Creates the file with one blank line if it is missing, then hands the text to writetext with
    ''' mode 2.
    ''' </summary>
    Private Sub RemDolist(ByVal TxtPath As String, ByVal TxtValue As String)

        If blnFileExist(TxtPath) = False Then
            Dim sw As New IO.StreamWriter(TxtPath)
            sw.WriteLine("")
            sw.Close()
        End If
        writetext(TxtPath, 2, TxtValue)

    End Sub
    ''' <summary>
    ''' Drops the last path segment and checks that the folder exists: 'C:\a\b.txt' checks 'C:\a\'.
    ''' </summary>
    Private Function blnDirExist(ByVal strPath As String) As Boolean
        Dim tmpArr As String()
        Dim tmpValue As String
        Dim i As Integer

        tmpArr = strPath.Split("\"c)

        strPath = String.Empty

        For i = 0 To tmpArr.Length - 2
            tmpValue = tmpArr(i)
            strPath = strPath & tmpValue & "\"
        Next

        blnDirExist = IO.Directory.Exists(strPath)
    End Function
    Private Function blnFileExist(ByVal strFile As String) As Boolean
        blnFileExist = IO.File.Exists(strFile)
    End Function
    Private Sub MinBtn_MouseClick(sender As System.Object, e As System.EventArgs)
    End Sub
    Private Sub MaxBtn_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    Private Sub CloseBtn_Click(sender As System.Object, e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Sorting on a column is turned on only for SoftBuy users and only after every worker of the
    ''' run has ended, which is when GridRunNum is set to 1. Button1_Click turns sorting off again
    ''' at the start of the next run.
    ''' </summary>
    Private Sub DataGridView2_ColumnHeaderMouseClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles DataGridView2.ColumnHeaderMouseClick
        If SoftBuy = False Then
            MsgBox("非VIP用户无法进行数据的排序操作")
            Exit Sub
        Else
            If GridRunNum <= 0 Then '探讨到都是系统运行出来的结果，不建议排序
                MsgBox("查询过程中，不允许对数据进行排序，以避免数据出现错误")
                Exit Sub
            End If
        End If
        Dim t As Integer
        t = e.ColumnIndex
        DataGridView2.Columns(t).SortMode = DataGridViewColumnSortMode.Automatic

    End Sub


    ''' <summary>
    ''' Each label click appends the label's text to the pattern in TextBox1, which Button1_Click
    ''' reads.
    ''' </summary>
    Private Sub Label2_Click(sender As System.Object, e As System.EventArgs) Handles Label2.Click
        TextBox1.Text = TextBox1.Text & Label2.Text
    End Sub

    Private Sub Label3_Click(sender As System.Object, e As System.EventArgs) Handles Label3.Click
        TextBox1.Text = TextBox1.Text & Label3.Text
    End Sub

    Private Sub Label4_Click(sender As System.Object, e As System.EventArgs) Handles Label4.Click
        TextBox1.Text = TextBox1.Text & Label4.Text
    End Sub

    Private Sub Label5_Click(sender As System.Object, e As System.EventArgs) Handles Label5.Click
        TextBox1.Text = TextBox1.Text & Label5.Text
    End Sub

    Private Sub Label6_Click(sender As System.Object, e As System.EventArgs) Handles Label6.Click
        TextBox1.Text = TextBox1.Text & Label6.Text
    End Sub

    Private Sub Label7_Click(sender As System.Object, e As System.EventArgs) Handles Label7.Click
        TextBox1.Text = TextBox1.Text & Label7.Text
    End Sub
End Class
