''' <summary>
''' Builds candidate names by combining a prefix list, words of chosen lengths from the cetsix table
''' in a local Access file, and a final group from MoreDos1, then checks each name on eleven worker
''' threads and shows the results in DataGridView2. Clicking a length label loads that length's
''' words once into myEE and appends an E token to EnglishSelType. Button2 expands the tokens, joins
''' the groups with "|", and starts AllRun, which adds every combination as a grid row and raises
''' NowDoid. Workers claim rows through DCount under the BuildRun flag, look each name up with
''' myDoCmd.DoMainIsReg, and write the results back through Invoke. Names reported as 未被注册 go to
''' NoDoList, where a click prices them from CPRICE and fills NoRegDoBox1, and Button3 saves that
''' list to a file.
''' </summary>
Public Class English
    ''' <summary>
    ''' Toggled by PictureBox2. When True and exactly one length is selected, Button2 doubles each
    ''' word (AA mode) instead of using it once.
    ''' </summary>
    Dim IsAB As Boolean = False
    Dim myDoCmd As New domain
    Dim Whoislist As String = myDoCmd.WhoisTable
    Dim WhoisArr As Array = Split(Whoislist, "|")
    ''' <summary>
    ''' Eleven worker threads, indexes 0 to 10, all running TsoDomain; Button2 aborts and replaces
    ''' every one of them on each run.
    ''' </summary>
    Dim MyTh(10) As System.Threading.Thread

    Dim BuTh As System.Threading.Thread
    Dim NowDoid As Integer = 0


    ''' <summary>
    ''' Rows claimed by workers so far. A worker that finds no row ready steps it back, so it can
    ''' only run ahead of NowDoid for a moment.
    ''' </summary>
    Dim DCount As Integer = 0
    Dim InputStr As String
    ''' <summary>
    ''' Product of the group sizes, which is the number of names AllRun produces. It starts at 1 so
    ''' the product can be built up, e.g. groups of 3 and 2 entries give 6.
    ''' </summary>
    Dim AllDoNums As Double = 1
    ''' <summary>
    ''' Claim flag for the workers, 0 free and 1 taken. It is an Integer so Interlocked.Exchange can
    ''' swap it; assigning False also stores 0.
    ''' </summary>
    Dim BuildRun As Integer = 0
    ''' <summary>
    ''' Both prices are Integers, so a quotient such as 6950 / 100 = 69.5 is rounded when stored,
    ''' here to 70.
    ''' </summary>
    Dim nowprice As Integer = 0
    Dim xuuprice As Integer = 0
    '委托
    Delegate Sub DelegateHandler(ByVal str As String) '申明委托函数

    Dim SelectDomain As String = ""
    ''' <summary>
    ''' The price lookups read an entry equal to a suffix as followed by its new price and its renew
    ''' price, both in hundredths.
    ''' </summary>
    Dim CpList As Array = Split(CPRICE, "|")

    Private Sub English_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim FrmSet As New FormSet
        Call FrmSet.myFormSet(Me)
        ' Keeps a maximized form inside the screen's working area rather than over the taskbar.
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea() '"""最大化"""
        Me.BodyBox.Top = 60
        ' Fixed margins around BodyBox; the four-side anchor then keeps those margins as the form
        ' is resized.
        Me.BodyBox.Height = Me.Height - 80 - 24
        Me.BodyBox.Left = 270
        Me.BodyBox.Width = Me.Width - 290
        Me.BodyBox.Anchor = AnchorStyles.Right Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Top
        Me.BodyBox.BackColor = Color.Silver
        Call AddEwordLen()
        For i As Integer = 0 To 10
            MYEES(10) = False
        Next
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        If IsAB = False Then
            IsAB = True
            PictureBox2.Image = My.Resources.temp13
        Else
            IsAB = False
            PictureBox2.Image = My.Resources.temp12
        End If
    End Sub

    ''' <summary>
    ''' Creates eleven auto-sized labels in one row on Panel1, each placed 10 pixels right of the
    ''' previous label's measured width. They are also stored in List, so a List index equals the
    ''' label's TabIndex, which the click handler reads as a word length. Label 0 is the caption,
    ''' and labels 1 to 10 stand for lengths one to ten.
    ''' </summary>
    Private Sub AddEwordLen()
        Dim i As Integer
        For i = 0 To 10
            Dim NewlblArr1 As New System.Windows.Forms.Label
            With NewlblArr1
                .AutoSize = True
                .BackColor = System.Drawing.Color.Transparent
            End With
            Me.Panel1.Controls.Add(NewlblArr1)
            Me.List.Add(NewlblArr1)
            Me.List.Item(i).top = 10
            NewlblArr1.TabIndex = i
            Select Case i
                Case 0
                    Me.List.Item(i).left = 0
                    Me.List.Item(i).text = "长度："
                Case 1
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{一位}"
                Case 2
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{二位}"
                Case 3
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{三位}"
                Case 4
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{四位}"
                Case 5
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{五位}"
                Case 6
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{六位}"

                Case 7
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{七位}"
                Case 8
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{八位}"
                Case 9
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{九位}"
                Case 10
                    Me.List.Item(i).left = Me.List.Item(i - 1).left + Me.List.Item(i - 1).width + 10
                    Me.List.Item(i).text = "{十位}"
            End Select

            ' Every label shares one handler, which tells them apart by TabIndex alone.
            AddHandler NewlblArr1.Click, AddressOf Me.LblControlArrayClick

        Next i

    End Sub
    Dim Conn As OleDb.OleDbConnection
    ''' <summary>
    ''' The Jet provider opens the Access file in the access folder under the program's startup
    ''' folder.
    ''' </summary>
    Dim ConnStr As String = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\access\myword.mdb"
    Dim List As New ArrayList()
    ''' <summary>
    ''' myEE(n) holds the kept words of length n as a comma-led list such as ",cat,dog". MYEES(n)
    ''' records that the list has been loaded.
    ''' </summary>
    Private myEE(10) As Object
    Private MYEES(10) As Boolean
    ''' <summary>
    ''' The first click on a length queries and caches its words. Every click appends "|E" &amp; n,
    ''' so clicking a length twice makes it fill two positions in each name.
    ''' </summary>
    Private Sub LblControlArrayClick(ByVal sender As Object, ByVal e As EventArgs)
        Dim CCount As Integer = 0
        Dim labelIndex As Integer = DirectCast(sender, Label).TabIndex
        If MYEES(labelIndex) = False Then
            Conn = New OleDb.OleDbConnection(ConnStr)
            Conn.Open()
            Dim ADOcmd As OleDb.OleDbCommand
            Dim ADOReader As OleDb.OleDbDataReader
            ' Len(words) = n selects only words of exactly n characters.
            Dim Sql As String = "select  words from cetsix  where len(words)=" & CStr(labelIndex)
            ADOcmd = New OleDb.OleDbCommand(Sql, Conn)
            ADOReader = ADOcmd.ExecuteReader
            Dim DoName As String
            While ADOReader.Read
                CCount += 1
                DoName = ADOReader.Item(0).ToString()
                ' Only words for which GetDoOtr.HasBadChar returns False are kept, and each is
                ' prefixed with a comma.
                If GetDoOtr.HasBadChar(DoName) = False Then
                    myEE(labelIndex) = myEE(labelIndex) & "," & DoName
                End If
            End While
            ADOReader.Close()
            Conn.Close()
            ' Later clicks on this length reuse the cached list instead of querying again.
            MYEES(labelIndex) = True
        End If
        ' Label 10 loads its words but appends no token, and label 0 never appends one;
        ' ReplacePstr expands only E1 to E9.
        If labelIndex = 10 Then labelIndex = 0
        If labelIndex > 0 Then EnglishSelType.Text = EnglishSelType.Text & "|E" & labelIndex
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The whole run is available only when SoftBuy is True.
        If SoftBuy = False Then
            MsgBox("抱歉，该功能暂未对普通用户开放")
            Exit Sub
        End If
        Dim MyArr As Object
        Dim FinStr As String = ""
        Dim mess As String
        Select Case EnglishSelType.Text
            Case ""
                MsgBox("请选择拼音类型（可多选）")
                Exit Sub
            Case Else
                Dim NoMy As Object = Split(EnglishSelType.Text, "|")
                Dim mytest As Object
                Dim mytest1 As Object
                Dim i As Integer
                ' In AB mode each token is replaced by its full word list, and each token forms
                ' its own "|" group.
                If IsAB = False Then
                    FinStr = ReplacePstr(EnglishSelType.Text)
                Else
                    ' A single token such as "|E3" splits into "" and "E3", so UBound is 1. Any
                    ' other count falls back to AB mode.
                    If UBound(NoMy) <> 1 Then
                        MsgBox("AA模式只针对单单词查询方式，其他方式默认采用AB模式")
                        FinStr = ReplacePstr(EnglishSelType.Text)
                    Else
                        mytest1 = NoMy(1)
                        mytest = ReplacePstr(mytest1)
                        ' Example: ReplacePstr("E3") gives ",cat,dog". The split yields "", "cat"
                        ' and "dog", and the loop builds ",catcat,dogdog,".
                        MyArr = Split(CStr(mytest), ",")
                        For i = 0 To UBound(MyArr)
                            FinStr = FinStr & MyArr(i) & MyArr(i) & ","
                        Next i
                    End If
                End If
        End Select
        ' Clears the claim flag so the new workers do not find it left at 1 by a worker aborted
        ' mid-claim.
        BuildRun = False
        On Error Resume Next
        ' On the first run BuTh and MyTh hold Nothing. The resulting errors, like any later one in
        ' this method, are skipped under On Error Resume Next.
        BuTh.Abort()
        For i As Integer = 0 To 10
            MyTh(i).Abort()
        Next i

        DataGridView2.Rows.Clear()
        mess = MoreDos1.MySelDoList
        ' Turning "|" into "," makes the whole MySelDoList a single final group.
        mess = Replace(mess, "|", ",")
        FinStr = ReplacePstr(FinStr)
        ' TextBox1's entries form the first group. With "i,u,cn", the word group "|,cat,dog" and
        ' mess "com", this gives "i,u,cn,,|||,cat,dog|com", which the loops below reduce to
        ' "i,u,cn,|,cat,dog|com".
        FinStr = TextBox1.Text & ",," & "||" & FinStr & "|" & mess
        ' One Replace pass can leave doubles, as "|||" becomes "||", so each loop repeats until
        ' none remain.
        While InStr(FinStr, "||") <> 0
            FinStr = Replace(FinStr, "||", "|")
        End While
        While InStr(FinStr, ",,") <> 0
            FinStr = Replace(FinStr, ",,", ",")
        End While

        ' AllRun reads InputStr once it starts, so InputStr is set before BuTh starts.
        InputStr = FinStr
        NowDoid = 0
        DCount = 0
        ' Reset to 1 because AllRun multiplies the group sizes into it.
        AllDoNums = 1
        BuTh = New System.Threading.Thread(New Threading.ThreadStart(AddressOf AllRun))
        BuTh.Start()

        '延迟1秒
        Dim d1 As Date = Now
        Dim d2 As Date = Now
        ' Workers stop once DCount reaches AllDoNums, which stays 1 until AllRun has multiplied in
        ' the group sizes. Waiting a second with DoEvents gives AllRun time to do that, and it
        ' also lets this UI thread serve AllRun's Invoke calls.
        While DateDiff("s", d1, d2) < 1
            System.Windows.Forms.Application.DoEvents()
            d2 = Now
        End While
        For i As Integer = 0 To 10
            MyTh(i) = New System.Threading.Thread(New Threading.ThreadStart(AddressOf TsoDomain))
            MyTh(i).Start()
        Next i


    End Sub
    Function ReplacePstr(ByVal Px As Object) As Object
        Dim mytest As Object
        mytest = Px
        mytest = Replace(mytest, "E1", myEE(1))
        mytest = Replace(mytest, "E2", myEE(2))
        mytest = Replace(mytest, "E3", myEE(3))
        mytest = Replace(mytest, "E4", myEE(4))
        mytest = Replace(mytest, "E5", myEE(5))
        mytest = Replace(mytest, "E6", myEE(6))
        mytest = Replace(mytest, "E7", myEE(7))
        mytest = Replace(mytest, "E8", myEE(8))
        mytest = Replace(mytest, "E9", myEE(9))
        ReplacePstr = mytest
    End Function

    ''' <summary>
    ''' Runs on BuTh. It turns InputStr, after ChgStr and validate, into every combination of one
    ''' entry from each "|" group in order, and adds each result as a grid row through GridViewCmd3.
    ''' </summary>
    Public Sub AllRun()
        Dim FinStr As String = ""
        Dim NowStr As String = ""
        ' Rows of arr2 are groups and columns are entries. The second bound of 2500 allows at most
        ' 2501 entries per group, and an empty cell marks the end of a group.
        Dim arr2(100, 2500) As String
        Dim CArr(100) As Integer
        Dim DoAll As Array
        Dim ALLNum As Integer = 0
        Dim ALLNuml As Array
        Dim FnStr As String = myDoCmd.ChgStr(InputStr)
        If myDoCmd.validate(FnStr) = True Then
            ALLNuml = Split(FnStr, "|")
            ALLNum = UBound(ALLNuml)
            ReDim arr2(ALLNum, 2500)
            Dim i As Integer
            For i = 0 To ALLNum
                For j As Integer = 0 To 2500
                    arr2(i, j) = ""
                Next j
            Next i
            ReDim CArr(ALLNum)
            For i = 0 To ALLNum
                CArr(i) = 0
                DoAll = Split(ALLNuml(i), ",")
                ' Example: for FnStr "a,b|x,y", AllDoNums becomes 1 × 2 × 2 = 4.
                AllDoNums = AllDoNums * (UBound(DoAll) + 1)
                For j As Integer = 0 To UBound(DoAll)
                    arr2(i, j) = DoAll(j)
                Next j
            Next i
            ' CArr is an odometer of entry positions with the last group turning fastest. For
            ' "a,b|x,y" it yields ax and ay; then arr2(1,2) is empty, so that pass makes no name
            ' and carries into CArr(0). It then yields bx and by, and the loop ends when arr2(0,2)
            ' is empty.
            While arr2(0, CArr(0)) <> ""
                System.Windows.Forms.Application.DoEvents()
                NowStr = ""
                For k As Integer = 0 To ALLNum
                    If arr2(k, CArr(k)) <> "" Then
                        NowStr = NowStr & arr2(k, CArr(k))
                    Else
                        NowStr = ""
                        If k < 1 Then
                            Exit For
                        Else
                            For c As Integer = k To ALLNum
                                CArr(c) = 0
                            Next c
                            ' Set to -1 because the increment below runs on every pass and returns
                            ' the last position to 0.
                            CArr(ALLNum) = -1
                            ' The carry moves one place only. If that position is also past its
                            ' end, the next pass finds the empty cell there and carries again, and
                            ' such passes add no name.
                            CArr(k - 1) = CArr(k - 1) + 1
                        End If
                        Exit For
                    End If
                Next k
                CArr(ALLNum) = CArr(ALLNum) + 1
                If NowStr <> "" Then
                    ' NowDoid counts the names in the grid, and workers only claim rows below it.
                    ' It is raised once the row is added, so no worker claims a missing row.
                    Dim RowId As Integer = NowDoid
                    Dim str As String = RowId & "|" & NowStr : Dim DH3 As New DelegateHandler(AddressOf GridViewCmd3) : Me.Invoke(DH3, str)
                    NowDoid = NowDoid + 1
                End If
                System.Threading.Thread.Sleep(10)
            End While
        Else
            ' No name can be made, so the workers have nothing to wait for and end.
            AllDoNums = 0
        End If
    End Sub
    ''' <summary>
    ''' Worker loop: it claims the next grid row, looks the name up, and reports progress and result
    ''' to the UI thread through GridViewCmd1 and GridViewCmd2.
    ''' </summary>
    Private Sub TsoDomain()
        ' Allows this thread to read DataGridView2 directly at the cell read below without Invoke.
        Control.CheckForIllegalCrossThreadCalls = False
        On Error Resume Next
        Dim RegPrintNu As Double
        Dim nowdo As String
        Dim IsZcOka As String
        Dim ExpireTime As String

        Dim BeginTime As String
        Dim UpdateTime As String


        ' The eleven workers share DCount as the next row to check, and they stop once it reaches
        ' AllDoNums, or on Button2's abort, which On Error Resume Next swallows under Mono.
        Do While (DCount < AllDoNums) AndAlso (System.Threading.Thread.CurrentThread.ThreadState And System.Threading.ThreadState.AbortRequested) = 0
            System.Windows.Forms.Application.DoEvents()
            ' BuildRun marks a claim in progress. A worker that finds it set goes straight back to
            ' the loop test without sleeping.
            If Threading.Interlocked.Exchange(BuildRun, 1) = 1 Then '一次只有一个线程取号
                GoTo RA
            End If
            DCount = DCount + 1
            ' DCount is raised first, and its old value is the zero-based row to check.
            RegPrintNu = DCount - 1
            ' A row index at or past NowDoid has not been added yet, so the claim is undone and
            ' retried on a later pass.
            If NowDoid < DCount Then
                DCount = DCount - 1
                BuildRun = False
            Else
                nowdo = DataGridView2.Rows(RegPrintNu).Cells(1).Value

                ' A blank name also hands the claim back, so the same row is tried again; the claim
                ' is released after that.
                If Trim(nowdo) = "" Then
                    DCount = DCount - 1
                    BuildRun = False
                Else
                    ' The claim is released before the slow lookup, so the other workers can check
                    ' their rows at the same time.
                    BuildRun = False
                    Dim DH1 As New DelegateHandler(AddressOf GridViewCmd1) : Me.Invoke(DH1, CStr(RegPrintNu))
                    IsZcOka = myDoCmd.DoMainIsReg(nowdo)
                    Dim ReArr As Array
                    Dim ReAllreg As String
                    ReAllreg = "no"
                    BeginTime = "未知"
                    UpdateTime = "未知"
                    ExpireTime = "未知"
                    ' "no" means free and "" a failed lookup. Any other result is split on "|",
                    ' and fields 0, 1 and 2 feed UpdateTime, BeginTime and ExpireTime. UPERR, CRERR
                    ' and EXERR each mark one field that could not be read. Fewer than three
                    ' fields leaves all three unknown.
                    If IsZcOka = "no" Then
                        ReAllreg = "未被注册"
                    ElseIf IsZcOka = "" Then
                        ReAllreg = "获取失败"
                    Else
                        ReAllreg = "已被注册"
                        ReArr = Split(IsZcOka, "|")
                        If UBound(ReArr) >= 2 Then
                            Dim xTime As Date
                            BeginTime = ReArr(1)
                            If BeginTime <> "CRERR" Then
                                ' Assigning the string to a Date parses it, and Format then writes
                                ' it with the pattern yyyy年MM月dd日.
                                xTime = BeginTime
                                BeginTime = Format(xTime, "yyyy年MM月dd日")
                            Else
                                BeginTime = "获取失败"
                            End If

                            UpdateTime = ReArr(0)
                            If UpdateTime <> "UPERR" Then
                                xTime = UpdateTime
                                UpdateTime = Format(xTime, "yyyy年MM月dd日")
                            Else
                                UpdateTime = "获取失败"
                            End If

                            ExpireTime = ReArr(2)
                            If ExpireTime <> "EXERR" Then
                                xTime = ExpireTime
                                ExpireTime = Format(xTime, "yyyy年MM月dd日")
                            Else
                                ExpireTime = "获取失败"
                            End If
                        Else
                            BeginTime = "未知"
                            UpdateTime = "未知"
                            ExpireTime = "未知"
                        End If
                    End If
                    ' The field order is index|status|begin|update|expire|domain, and
                    ' GridViewCmd2 reads it back by position.
                    Dim NowDoAll As String = RegPrintNu & "|" & ReAllreg & "|" & BeginTime & "|" & UpdateTime & "|" & ExpireTime & "|" & nowdo
                    Dim DH2 As DelegateHandler = New DelegateHandler(AddressOf GridViewCmd2) : Me.Invoke(DH2, NowDoAll)
                End If
            End If
            System.Threading.Thread.Sleep(10)
RA:
        Loop
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through Invoke. Para is the row index as text, and the row is marked
    ''' 正在查询.
    ''' </summary>
    Private Sub GridViewCmd1(ByVal Para As String)
        Me.DataGridView2.Rows(CDbl(Para)).Cells(2).Value = "正在查询"
    End Sub

    ''' <summary>
    ''' Runs on the UI thread. Rows reported 未被注册 are coloured blue and added to NoDoList. Only
    ''' ClearNodo empties that list, so it collects names across runs.
    ''' </summary>
    Private Sub GridViewCmd2(ByVal Dnall As String)
        Dim NowStr As Array = Split(Dnall, "|")
        Dim NowSta As String
        Dim NowDo As String
        Dim NowBeg As String
        Dim NowUp As String
        Dim NowExp As String
        Dim NowNum As Double = NowStr(0)
        NowSta = NowStr(1)
        NowBeg = NowStr(2)
        NowUp = NowStr(3)
        NowExp = NowStr(4)
        NowDo = NowStr(5)
        Me.DataGridView2.Rows(NowNum).Cells(2).Value = "查询结束"
        Me.DataGridView2.Rows(NowNum).Cells(3).Value = NowSta
        If NowSta = "未被注册" Then
            Me.DataGridView2.Rows(NowNum).Cells(3).Style.ForeColor = Color.Blue
            Me.NoDoList.Items.Add(NowDo)
        End If
        Me.DataGridView2.Rows(NowNum).Cells(4).Value = NowBeg
        Me.DataGridView2.Rows(NowNum).Cells(5).Value = NowUp
        Me.DataGridView2.Rows(NowNum).Cells(6).Value = NowExp
        Me.DataGridView2.Rows(NowNum).Cells(7).Value = "未知"
    End Sub
    ''' <summary>
    ''' Runs on the UI thread. A row is added when the index is at or past the row count, so rows
    ''' arrive in NowDoid order. Column 0 shows a 1-based serial, e.g. row 0 shows 1.
    ''' </summary>
    Private Sub GridViewCmd3(ByVal Dnall As String)
        On Error Resume Next
        Dim NowStr As Array = Split(Dnall, "|")
        Dim NowDo As String
        Dim NowNum As Double = CDbl(NowStr(0))
        NowDo = NowStr(1)
        If NowNum >= Me.DataGridView2.Rows.Count Then
            Me.DataGridView2.Rows.Add()
        End If
        Me.DataGridView2.Rows(NowNum).Cells(0).Value = NowNum + 1
        Me.DataGridView2.Rows(NowNum).Cells(1).Value = NowDo
        Me.DataGridView2.Rows(NowNum).Cells(2).Value = "等待查询"
        Me.DataGridView2.Rows(NowNum).Cells(3).Value = "未知"
        Me.DataGridView2.Rows(NowNum).Cells(4).Value = "未知"
        Me.DataGridView2.Rows(NowNum).Cells(5).Value = "未知"
        Me.DataGridView2.Rows(NowNum).Cells(6).Value = "未知"
        Me.DataGridView2.Rows(NowNum).Cells(7).Value = "未知"
    End Sub

    Private Sub NoRegDoBox1_MouseDown(ByVal sender As Object, ByVal e As Windows.Forms.MouseEventArgs) Handles NoRegDoBox1.MouseDown
        ' A press anywhere except the top-right 32 × 32 square starts a drag, and a press in that
        ' square hides the box.
        If e.X < (NoRegDoBox1.Width - 32) Or e.Y > 32 Then
            Call DoDragC(Me.NoRegDoBox1)
        Else
            Me.NoRegDoBox1._Vistable = False
        End If
    End Sub

    ''' <summary>
    ''' Acts only when the selected cell reads 未被注册; the name is then read from column 1 of that
    ''' row.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next
        Dim NowStr2 As String
        Dim NowDo As String
        NowStr2 = Me.DataGridView2.SelectedCells(0).Value.ToString()
        If NowStr2 = "未被注册" Then
            Dim SelRow As Double
            SelRow = Me.DataGridView2.SelectedCells(0).RowIndex
            NowDo = Me.DataGridView2.Rows(SelRow).Cells(1).Value.ToString()
            Dim Suffix As Object
            nowprice = 0
            xuuprice = 0
            ' Suffix is the text after the first dot. For "abc.com.cn", Left gives "abc.", and
            ' removing it leaves "com.cn".
            Suffix = Replace(NowDo, Microsoft.VisualBasic.Left(NowDo, InStr(NowDo, ".")), "")
            ' The scan starts at index 1. On a match, the next two entries give the new and renew
            ' prices, e.g. 6900 becomes 69, and a later match overwrites an earlier one.
            For i As Integer = 1 To UBound(CpList)
                If CpList(i) = Suffix Then
                    Me.nowprice = CpList(i + 1) / 100
                    Me.xuuprice = CpList(i + 2) / 100
                End If
            Next i
            Dim selectDo As String
            selectDo = NowDo
            ' No match leaves the price at 0. A price over 30 fills NoRegDoBox1, and a price from
            ' 1 to 30 is refused.
            If nowprice <= 0 Then
                MsgBox("该域名不再本软件可注册范围内，请返回")
            ElseIf nowprice > 30 Then
                Me.NoRegDoBox1._DomainInfo = "注册" & selectDo & "，单价：" & nowprice & "元"
                Me.NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"

                Me.NoRegDoBox1._NewPrice = Me.nowprice
                Me.NoRegDoBox1._RePrice = Me.xuuprice
                Me.NoRegDoBox1._ThisDomain = selectDo
            Else
                MsgBox("该域名不在本站可注册域名范围内")
            End If
            Me.NoRegDoBox1._Vistable = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same pricing as the grid click to a name chosen in NoDoList. Here a name with no
    ''' price returns before the box is shown.
    ''' </summary>
    Private Sub NoDoList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoDoList.SelectedIndexChanged
        If Me.NoDoList.SelectedItem Is Nothing Then Exit Sub
        SelectDomain = Me.NoDoList.SelectedItem.ToString()
        Dim Suffix As Object
        nowprice = 0
        xuuprice = 0
        Suffix = Replace(SelectDomain, Microsoft.VisualBasic.Left(SelectDomain, InStr(SelectDomain, ".")), "")
        For i As Integer = 1 To UBound(CpList)
            If CpList(i) = Suffix Then
                Me.nowprice = CInt(CpList(i + 1)) / 100
                Me.xuuprice = CInt(CpList(i + 2)) / 100
            End If
        Next i
        Dim selectDo As String
        selectDo = SelectDomain
        If nowprice <= 0 Then
            MsgBox("该域名不再本软件可注册范围内，请返回")
            Exit Sub
        ElseIf nowprice > 30 Then

            Me.NoRegDoBox1._DomainInfo = "注册" & selectDo & "，单价：" & nowprice & "元"
            Me.NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"

            Me.NoRegDoBox1._NewPrice = Me.nowprice
            Me.NoRegDoBox1._RePrice = Me.xuuprice
            Me.NoRegDoBox1._ThisDomain = selectDo
        Else
            MsgBox("该域名不在本站可注册域名范围内")
        End If
        Me.NoRegDoBox1._Vistable = True
    End Sub

    Private Sub ClearNodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearNodo.Click
        Me.NoDoList.Items.Clear()
    End Sub

    ''' <summary>
    ''' Writes the names in NoDoList, one per line, to a file named by TIMEFILE() in the 英语域名查询结果
    ''' folder under the startup folder.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim StrInfo As String = ""
        Dim FileName As String
        For i As Integer = 0 To (Me.NoDoList.Items.Count)
            System.Windows.Forms.Application.DoEvents()
            If StrInfo = "" Then
                StrInfo = Me.NoDoList.Items(i).ToString
            Else
                StrInfo = StrInfo & vbCrLf & Me.NoDoList.Items(i).ToString
            End If
        Next
        FileName = Application.StartupPath & "\英语域名查询结果\" & TIMEFILE()
        Call RemDolist(FileName, StrInfo)
        ' Its errors are passed over, so the file itself shows whether it was written.
        If blnFileExist(FileName) Then
            MsgBox("文件保存成功，路径为：" & FileName)
        Else
            MsgBox("文件保存失败，路径为：" & FileName)
        End If
    End Sub
    ''' <summary>
    ''' Creates the file with one empty line when it does not exist, then passes the path, 2 and the
    ''' text to writetext.
    ''' </summary>
    Private Sub RemDolist(ByVal TxtPath As String, ByVal TxtValue As String)
        Dim sw As System.IO.StreamWriter
        If blnFileExist(TxtPath) = False Then
            sw = New System.IO.StreamWriter(TxtPath)
            sw.WriteLine("")
            sw.Close()
        End If
        writetext(TxtPath, 2, TxtValue)
    End Sub

    ''' <summary>
    ''' Checks only the folder part of a path, the text up to its last backslash; e.g. "C:\a\b.txt"
    ''' checks "C:\a\".
    ''' </summary>
    Private Function blnDirExist(ByVal strPath As String) As Boolean
        Dim arrDirs() As String = strPath.Split("\")
        strPath = String.Empty
        For i As Integer = 0 To arrDirs.Length - 2
            strPath &= arrDirs(i) & "\"
        Next
        Return System.IO.Directory.Exists(strPath)
    End Function
    Private Function blnFileExist(ByVal strFile As String) As Boolean
        Return System.IO.File.Exists(strFile)
    End Function

    ''' <summary>
    ''' Clears the chosen lengths and restores "i,u,cn" as the first group.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.EnglishSelType.Text = ""
        Me.TextBox1.Text = "i,u,cn"
    End Sub
End Class
