''' <summary>
''' Builds candidate domain names by joining every comma-separated prefix in TextBox1 with every
''' ending picked in MoreDos1, and checks whether each one is registered. BuildDo runs on its own
''' thread and adds one DataGridView2 row per name. Eleven TsoDomain workers then claim rows in
''' order, look each one up through myDoCmd and write the status and dates back. All grid work is
''' marshalled to the UI thread with Invoke, and the threads coordinate through the shared counters
''' and the BuildRun flag. Unregistered names collect in NoDoList, where picking one looks up its
''' price in CpList and fills NoRegDoBox1.
''' </summary>
Public Class pInput
    Dim myDoCmd As New domain
    ''' <summary>
    ''' Field initializers run in declaration order, so myDoCmd must stay above this line because
    ''' WhoisTable is read from it.
    ''' </summary>
    Dim Whoislist As String = myDoCmd.WhoisTable
    Dim WhoisArr As Array = Split(Whoislist, "|")
    ''' <summary>
    ''' Declaring MyTh(10) gives slots 0 to 10, so eleven workers; the loops in Button1_Click use
    ''' the same bounds.
    ''' </summary>
    Dim MyTh(10) As System.Threading.Thread
    Dim BuildTh As System.Threading.Thread
    Dim GetStrTh As System.Threading.Thread
    ''' <summary>
    ''' NowDoid counts rows BuildDo has added, DCount counts rows the workers have claimed, and
    ''' AllDoNums is the keyword-by-ending total that BuildDo sets.
    ''' </summary>
    Dim NowDoid As Integer = 0
    Dim DCount As Integer = 0
    ''' <summary>
    ''' BuildDo overwrites this starting value with the real total before it adds its first row.
    ''' </summary>
    Dim AllDoNums As Integer = 100
    Dim StrLeft As String = ""
    Dim StrRight As String = ""
    Dim GetDoStr As String = ""
    Dim NewGetStr As String = ""
    ''' <summary>
    ''' BuildRun is an Integer so Interlocked.Exchange can swap it: 1 means a worker is claiming a
    ''' row, 0 means free. Assigning False stores 0.
    ''' </summary>
    Dim BuildRun As Integer = 0
    ''' <summary>
    ''' True while GetInputStr is stripping a loaded file on GetStrTh.
    ''' </summary>
    Dim GetstrRun As Boolean = False
    Dim nowprice As Integer = 0
    Dim xuuprice As Integer = 0
    Dim SelectDomain As String = ""
    ''' <summary>
    ''' The price lookups treat an item that equals a domain ending as being followed by two prices
    ''' given in hundredths.
    ''' </summary>
    Dim CpList As Array = Split(CPRICE, "|")
    Private Sub pInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myFormSet As New FormSet
        myFormSet.myFormSet(Me)
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        With BodyBox
            .Top = 60
            ' The 80 and 24 pixels leave room above and below. For example, a form 600 high gives
            ' BodyBox a height of 496.
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Top
            .BackColor = Color.Silver
        End With
        ' Keeps MoreDos1 220 pixels left of RunBox's right edge; pInput_Resize repeats this.
        MoreDos1.Left = RunBox.Width - 220
        TextBox1.Text = "missu,chaoji,molu,i998,ilove"
    End Sub
    Private Sub pInput_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ShowHideForm(Me, CmdList)
    End Sub
    Private Sub MinBtn_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub MaxBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub CloseBtn_Click(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub MaxBtn_Load(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub pInput_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Resize
        MoreDos1.Left = RunBox.Width - 220
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' On the first run BuildTh and MyTh hold Nothing, so Abort throws; Resume Next lets the
        ' handler go on. BuildRun is reset after the aborts so a worker stopped while holding the
        ' flag cannot block the new run.
        On Error Resume Next
        BuildTh.Abort()
        For D2 As Integer = 0 To 10
            MyTh(D2).Abort()
        Next
        BuildRun = False
        NowDoid = 0
        DCount = 0
        ' The grid is emptied so that GridViewCmd3 appends rows again from index 0.
        DataGridView2.Rows.Clear()
        StrLeft = TextBox1.Text
        StrRight = MoreDos1.MySelDoList
        ' Both lists are normalized to plain comma lists. For example, "a， b||c" becomes "a,b,c",
        ' so Split in BuildDo gives no empty items unless the input itself is empty.
        StrLeft = ThisReplaceStr(StrLeft)
        StrRight = ThisReplaceStr(StrRight)
        BuildTh = New System.Threading.Thread(AddressOf BuildDo)
        BuildTh.Start()
        ' Messages are pumped for two seconds so BuildDo's Invoke calls can add rows before the
        ' workers start. A plain wait would hold the UI thread and stall those calls.
        Dim stime As Date = Now
        Dim etime As Date = Now
        While Math.Abs(DateDiff(DateInterval.Second, stime, etime)) < 2
            Application.DoEvents()
            etime = Now
        End While
        ' All eleven workers run TsoDomain against the same counters, which were reset above.
        For D As Integer = 0 To 10
            MyTh(D) = New System.Threading.Thread(AddressOf TsoDomain)
            MyTh(D).Start()
        Next
    End Sub
    ''' <summary>
    ''' Full-width commas, pipes and spaces become commas, runs of commas collapse, and one leading
    ''' and one trailing comma are dropped. For example, " a||b " becomes ",a,,b,", then ",a,b,",
    ''' then "a,b". There is no As clause, so the result is returned as Object.
    ''' </summary>
    Private Function ThisReplaceStr(ByVal str As String)
        Dim Rstr As String = str
        Rstr = Replace(Rstr, "，", ",")
        Rstr = Replace(Rstr, "|", ",")
        Rstr = Replace(Rstr, " ", ",")
        While InStr(Rstr, ",,") <> 0
            Rstr = Replace(Rstr, ",,", ",")
        End While
        If Strings.Left(Rstr, 1) = "," Then
            Rstr = Strings.Right(Rstr, Len(Rstr) - 1)
        End If
        If Strings.Right(Rstr, 1) = "," Then
            Rstr = Strings.Left(Rstr, Len(Rstr) - 1)
        End If
        Return Rstr
    End Function
    ''' <summary>
    ''' Runs on GetStrTh. After line breaks become commas, each part from a dot to the next comma
    ''' is cut out. For example, "abc.com" and "xyz.com.cn" on two lines become "abc,xyz," after
    ''' two passes.
    ''' </summary>
    Private Sub GetInputStr()
        ' Lets this background thread set TextBox1 and Loading1 directly at the end.
        CheckForIllegalCrossThreadCalls = False
        GetDoStr = Replace(GetDoStr, vbCr, ",")
        GetDoStr = Replace(GetDoStr, vbLf, ",")
        '末尾补一个逗号，最后一个域名的后缀才能去掉
        GetDoStr = ThisReplaceStr(GetDoStr) & ","
        ' Replace removes every copy of the cut text. So the number of one-second passes depends
        ' on how many distinct endings there are, not on how many names.
        While InStr(GetDoStr, ".") <> 0
            Application.DoEvents()
            Dim Here_i As Integer = InStr(GetDoStr, ".")
            ' The comma appended earlier ensures a comma always follows the last dot.
            Dim Here_v As Integer = InStr(Here_i, GetDoStr, ",")
            On Error Resume Next
            '连逗号一起换，.in 才不会把 .info 切成 fo
            Dim DoInStr As String = Mid(GetDoStr, Here_i, Here_v - Here_i + 1)
            GetDoStr = Replace(GetDoStr, DoInStr, ",")
            System.Threading.Thread.Sleep(1000)
        End While
        GetstrRun = False
        ' Leftover commas such as in "abc,xyz," stay in the box; Button1_Click normalizes them
        ' later with ThisReplaceStr.
        TextBox1.Text = GetDoStr
        Loading1.Visible = False
        TextBox1.Visible = True
    End Sub
    Public Delegate Sub DelegateHandler(ByVal str As String)
    ''' <summary>
    ''' Rows are numbered prefix-major. Prefixes a,b and endings x,y give rows 0 "ax", 1 "ay", 2
    ''' "bx", 3 "by" and set AllDoNums to 4.
    ''' </summary>
    Private Sub BuildDo()
        Dim DoStr_L As Array = Split(StrLeft, ",")
        Dim DoStr_R As Array = Split(StrRight, ",")
        Dim DoStr_L_U As Double = UBound(DoStr_L)
        Dim DoStr_R_U As Double = UBound(DoStr_R)
        ' UBound + 1 is the item count. An empty list still splits into one empty item, so it
        ' counts as 1.
        AllDoNums = (DoStr_L_U + 1) * (DoStr_R_U + 1)
        For D1 As Double = 0 To DoStr_L_U
            For D2 As Double = 0 To DoStr_R_U
                Dim NowLetDo As String = ""
                ' NowDoid goes up once the row exists, and workers compare it with DCount, so a
                ' claimed row always has its grid row.
                Dim NowNumDo As Integer = NowDoid
                NowLetDo = NowNumDo & "|" & DoStr_L(D1) & DoStr_R(D2)
                Dim GridViewCmd3_V As New DelegateHandler(AddressOf GridViewCmd3)
                ' Invoke waits until GridViewCmd3 has created the row, and only then does NowDoid
                ' advance.
                Me.Invoke(GridViewCmd3_V, NowLetDo)
                NowDoid = NowDoid + 1
            Next
        Next
    End Sub
    ''' <summary>
    ''' Worker loop. BuildRun serves as a flag while a row number is claimed; if that row is not
    ''' built yet, the claim is given back and retried.
    ''' </summary>
    Private Sub TsoDomain()
        CheckForIllegalCrossThreadCalls = False
        On Error Resume Next
        ' A worker keeps looping until the claimed count reaches the total BuildDo computed.
        While DCount < AllDoNums
            Application.DoEvents()
            ' Exchange returns the old value, so only the thread that finds 0 goes on; the rest
            ' spin and retry.
            If Threading.Interlocked.Exchange(BuildRun, 1) = 1 Then '一次只有一个线程取号
                Continue While
            Else
                DCount = DCount + 1
                Dim NumDo As Double = DCount - 1
                ' For example, with NowDoid 3 and DCount 3, DCount becomes 4, and 3 >= 4 is False.
                ' Row 3 is not built yet, so the count is put back to 3.
                If NowDoid >= DCount = False Then
                    DCount = DCount - 1
                    BuildRun = False
                    Continue While
                Else
                    ' The flag is freed before the slow lookup, so other workers can claim the
                    ' next rows while this one waits.
                    BuildRun = False
                    '行在界面线程上读
                    Dim SingDo As String = Me.Invoke(New Func(Of String, Object)(AddressOf GetDomain), CStr(NumDo))
                    ' A row with a blank name is passed over instead of being looked up.
                    If Trim(SingDo) = "" Then
                        Continue While
                    End If
                    Dim GridViewCmd1_V As New DelegateHandler(AddressOf GridViewCmd1)
                    Me.Invoke(GridViewCmd1_V, CStr(NumDo))
                    ' The reply "no" means unregistered and "" means the lookup failed. Any other
                    ' reply is split on "|": item 1 is the creation date (marker CRERR), item 0
                    ' the update date (UPERR) and item 2 the expiry date (EXERR).
                    Dim DoCmd As String = myDoCmd.DoMainIsReg(SingDo)
                    Dim IsReg As String = "no"
                    Dim CreatDate As String = "未知"
                    Dim UpDate As String = "未知"
                    Dim DelDate As String = "未知"
                    If DoCmd = "no" Then
                        IsReg = "未被注册"
                    ElseIf DoCmd = "" Then
                        '查询失败，不算已注册
                        IsReg = "获取失败"
                    Else
                        IsReg = "已被注册"
                        Dim TimeArr As Array = Split(DoCmd, "|")
                        ' With fewer than three items all three dates are set to 未知 again.
                        If UBound(TimeArr) >= 2 Then
                            CreatDate = TimeArr(1)
                            If CreatDate <> "CRERR" Then
                                Dim CreatDates As Date = CType(CreatDate, Date)
                                CreatDate = Format(CreatDates, "yyyy年MM月dd日")
                            Else
                                CreatDate = "获取失败"
                            End If

                            UpDate = TimeArr(0)
                            If UpDate <> "UPERR" Then
                                Dim UpDates As Date = CType(UpDate, Date)
                                UpDate = Format(UpDates, "yyyy年MM月dd日")
                            Else
                                UpDate = "获取失败"
                            End If

                            DelDate = TimeArr(2)
                            If DelDate <> "EXERR" Then
                                Dim DelDates As Date = CType(DelDate, Date)
                                DelDate = Format(DelDates, "yyyy年MM月dd日")
                            Else
                                DelDate = "获取失败"
                            End If
                        Else
                            CreatDate = "未知"
                            UpDate = "未知"
                            DelDate = "未知"
                        End If
                    End If
                    ' The six fields are packed in the order that GridViewCmd2 splits them back
                    ' out.
                    Dim SouceInfo As String = NumDo & "|" & IsReg & "|" & CreatDate & "|" & UpDate & "|" & DelDate & "|" & SingDo
                    Dim GridViewCmd2_V As New DelegateHandler(AddressOf GridViewCmd2)
                    Me.Invoke(GridViewCmd2_V, SouceInfo)
                    ' Each worker pauses 10 ms between lookups.
                    System.Threading.Thread.Sleep(10)
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Called through Invoke so the grid is read on the UI thread. It returns Object to match the
    ''' Func(Of String, Object) used by TsoDomain.
    ''' </summary>
    Private Function GetDomain(ByVal Para As String) As Object
        Return DataGridView2.Rows(CInt(Para)).Cells(1).Value
    End Function
    Private Sub GridViewCmd1(ByVal Para As String)
        ' The row number arrives as text and is converted to a number before it is used as a row
        ' index.
        Dim PD As Double = Para
        DataGridView2.Rows(PD).Cells(2).Value = "正在查询"
    End Sub
    ''' <summary>
    ''' Fills columns 2 to 7 of the row: the finished marker, the registration status and three
    ''' dates, with the last column reset to 未知. Unregistered names turn blue and are also added to
    ''' NoDoList.
    ''' </summary>
    Private Sub GridViewCmd2(ByVal Dnall As String)
        Application.DoEvents()
        Dim DomainArr As Array = Split(Dnall, "|")
        Dim Do_Nums As Double = DomainArr(0)
        Dim DoStas As String = DomainArr(1)
        Dim Dotime1 As String = DomainArr(2)
        Dim Dotime2 As String = DomainArr(3)
        Dim Dotime3 As String = DomainArr(4)
        Dim DoName As String = DomainArr(5)
        DataGridView2.Rows(Do_Nums).Cells(2).Value = "查询结束"
        DataGridView2.Rows(Do_Nums).Cells(3).Value = DoStas
        If DoStas = "未被注册" Then
            DataGridView2.Rows(Do_Nums).Cells(3).Style.ForeColor = Color.Blue
            NoDoList.Items.Add(DoName)
        End If
        DataGridView2.Rows(Do_Nums).Cells(4).Value = Dotime1
        DataGridView2.Rows(Do_Nums).Cells(5).Value = Dotime2
        DataGridView2.Rows(Do_Nums).Cells(6).Value = Dotime3
        DataGridView2.Rows(Do_Nums).Cells(7).Value = "未知"
    End Sub
    Private Sub GridViewCmd3(ByVal Dnall As String)
        On Error Resume Next
        Application.DoEvents()
        Dim DomainArr As Array = Split(Dnall, "|")
        Dim Do_Nums As Double = DomainArr(0)
        Dim DoName As String = DomainArr(1)
        ' A row is added only when the index is past the end. After Rows.Clear, each call
        ' therefore appends exactly one row.
        If Do_Nums >= DataGridView2.Rows.Count Then
            DataGridView2.Rows.Add()
        End If
        ' Column 0 shows a 1-based row number.
        DataGridView2.Rows(Do_Nums).Cells(0).Value = Do_Nums + 1
        DataGridView2.Rows(Do_Nums).Cells(1).Value = DoName
        DataGridView2.Rows(Do_Nums).Cells(2).Value = "等待查询"
        DataGridView2.Rows(Do_Nums).Cells(3).Value = "未知"
        DataGridView2.Rows(Do_Nums).Cells(4).Value = "未知"
        DataGridView2.Rows(Do_Nums).Cells(5).Value = "未知"
        DataGridView2.Rows(Do_Nums).Cells(6).Value = "未知"
        DataGridView2.Rows(Do_Nums).Cells(7).Value = "未知"
    End Sub
    ''' <summary>
    ''' Only runs when SoftBuy is set. The chosen text file goes into TextBox1, and its text is then
    ''' handed to GetInputStr on a new thread while Loading1 is shown.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If SoftBuy = False Then
            MsgBox("非VIP用户无法保存未注册列表")
            Exit Sub
        End If
        Dim OpenTh As New OpenFileDialog
        OpenTh.ReadOnlyChecked = False
        OpenTh.Filter = "文本文件(*.txt)|*.txt"
        OpenTh.FilterIndex = 1
        TextBox1.Visible = False
        Loading1.Visible = True
        If OpenTh.ShowDialog = Windows.Forms.DialogResult.OK Then
            Application.DoEvents()
            ' LoadFile raises TextChanged, which already copies the text into GetDoStr and sets
            ' GetstrRun; the next two lines set both again.
            TextBox1.LoadFile(OpenTh.FileName, RichTextBoxStreamType.PlainText)
            GetstrRun = True
            GetDoStr = TextBox1.Text
            GetStrTh = New System.Threading.Thread(AddressOf GetInputStr)
            GetStrTh.Start()
        Else
            Loading1.Visible = False
            TextBox1.Visible = True
        End If
    End Sub
    ''' <summary>
    ''' Reads the whole file, removes line breaks and trims, then normalizes it with ThisReplaceStr.
    ''' Any read error gives an empty result.
    ''' </summary>
    Private Function GetTxt(ByVal FilePath As String)
        Dim ReWhois As Object
        Try
            Application.DoEvents()
            ReWhois = System.IO.File.ReadAllText(FilePath)
            ReWhois = Trim(Replace(Replace(ReWhois, vbCr, ""), vbLf, ""))
        Catch ex As Exception
            ReWhois = ""
        End Try
        ReWhois = ThisReplaceStr(ReWhois)
        Return ReWhois
    End Function
    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged
        ' Keeps GetDoStr matched to TextBox1 on every edit. GetstrRun ends up True on both paths.
        GetDoStr = TextBox1.Text
        If GetstrRun = True Then
            Exit Sub
        End If
        GetstrRun = True
    End Sub
    Private Sub NoDoList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoDoList.SelectedIndexChanged
        If NoDoList.SelectedItem Is Nothing Then
            Exit Sub
        End If
        SelectDomain = NoDoList.SelectedItem.ToString
        nowprice = 0
        xuuprice = 0
        ' The ending is the text after the first dot: for "abc.com.cn", "abc." is removed to leave
        ' "com.cn".
        Dim cm As Object = Replace(SelectDomain, Strings.Left(SelectDomain, InStr(SelectDomain, ".")), "")
        ' The scan starts at item 1, and a later match overwrites an earlier one. nowprice is an
        ' Integer, so the value divided by 100 is rounded, for example "5500" becomes 55.
        For C As Integer = 1 To UBound(CpList)
            If CpList(C) = cm Then
                nowprice = CInt(CpList(C + 1)) / 100
                xuuprice = CInt(CpList(C + 2)) / 100
            End If
        Next
        Dim nowyu As String = SelectDomain
        ' 0 or less exits with a message. Above 30 fills NoRegDoBox1. From 1 to 30 shows a
        ' message, but the box is still made visible below.
        If nowprice <= 0 Then
            MsgBox("该域名不再本软件可注册范围内，请返回")
            Exit Sub
        ElseIf nowprice > 30 Then
            NoRegDoBox1._DomainInfo = "注册" & nowyu & "，单价：" & nowprice & "元"
            NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
            NoRegDoBox1._NewPrice = nowprice
            NoRegDoBox1._RePrice = xuuprice
            NoRegDoBox1._ThisDomain = nowyu
        Else
            MsgBox("该域名不在本站可注册域名范围内")
        End If
        NoRegDoBox1._Vistable = True
    End Sub


    Private Sub NoRegDoBox1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles NoRegDoBox1.Load

    End Sub

    Private Sub NoRegDoBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NoRegDoBox1.MouseDown
        ' A press in the 32-by-32 top-right corner hides the box; a press anywhere else starts a
        ' drag through DoDragC.
        If e.X < NoRegDoBox1.Width - 32 Or e.Y > 32 Then
            DoDragC(NoRegDoBox1)
        Else
            NoRegDoBox1._Vistable = False
        End If
    End Sub

    Private Sub ClearNodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearNodo.Click
        ' Only the list is emptied; the grid rows stay.
        NoDoList.Items.Clear()
    End Sub

    ''' <summary>
    ''' Acts only when the first selected cell holds 未被注册. It reads the name from column 1 of that
    ''' row and applies the same pricing rules as the NoDoList handler; the local SelectDomain hides
    ''' the field.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next
        Dim DoStas As String = DataGridView2.SelectedCells(0).Value.ToString
        If DoStas = "未被注册" = False Then
            Exit Sub
        End If
        Dim RowIndex As Double = DataGridView2.SelectedCells(0).RowIndex
        Dim SelectDomain As String = DataGridView2.Rows(RowIndex).Cells(1).Value.ToString
        nowprice = 0
        xuuprice = 0
        Dim cm As Object = Replace(SelectDomain, Strings.Left(SelectDomain, InStr(SelectDomain, ".")), "")
        For C As Integer = 1 To UBound(CpList)
            If CpList(C) = cm Then
                nowprice = CInt(CpList(C + 1)) / 100
                xuuprice = CInt(CpList(C + 2)) / 100
            End If
        Next
        Dim nowyu As String = SelectDomain
        If nowprice <= 0 Then
            MsgBox("该域名不再本软件可注册范围内，请返回")
            Exit Sub
        ElseIf nowprice > 30 Then
            NoRegDoBox1._DomainInfo = "注册" & nowyu & "，单价：" & nowprice & "元"
            NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
            NoRegDoBox1._NewPrice = nowprice
            NoRegDoBox1._RePrice = xuuprice
            NoRegDoBox1._ThisDomain = nowyu
        Else
            MsgBox("该域名不在本站可注册域名范围内")
        End If
        NoRegDoBox1._Vistable = True
    End Sub

    ''' <summary>
    ''' Requires SoftBuy. Joins the NoDoList items with line breaks and writes them to a file named
    ''' by TIMEFILE in a folder under the startup path.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        If SoftBuy = False Then
            MsgBox("非VIP用户无法保存未注册列表")
            Exit Sub
        End If
        Dim NoDoAll As String = ""
        For i9 As Integer = 0 To NoDoList.Items.Count
            Application.DoEvents()
            If NoDoAll = "" Then
                NoDoAll = NoDoList.Items(i9).ToString
            Else
                NoDoAll = NoDoAll & vbCrLf & NoDoList.Items(i9).ToString
            End If
        Next
        Dim SaveToPath As String = Application.StartupPath & "\" & "输入查询未注册域名\" & TIMEFILE()
        RemDolist(SaveToPath, NoDoAll)
        MsgBox("文件保存成功，路径为：" & SaveToPath)
    End Sub
    ''' <summary>
    ''' Creates the file holding one empty line if it does not exist, then passes the text to
    ''' writetext with mode 2.
    ''' </summary>
    Private Sub RemDolist(ByVal TxtPath As String, ByVal TxtValue As String)
        If blnFileExist(TxtPath) = False Then
            Dim sp As New System.IO.StreamWriter(TxtPath)
            sp.WriteLine("")
            sp.Close()
        End If
        writetext(TxtPath, 2, TxtValue)
    End Sub
    ''' <summary>
    ''' Drops the last path segment and checks whether that folder exists. For example, "C:\a\b.txt"
    ''' checks "C:\a\".
    ''' </summary>
    Private Function blnDirExist(ByVal strPath As String) As Boolean

        Dim Path() As String
        Dim i As Integer
        Path = strPath.Split("\")
        strPath = String.Empty
        For i = 0 To Path.Length - 2
            strPath += Path(i) & "\"
        Next
        blnDirExist = System.IO.Directory.Exists(strPath)

    End Function
    Private Function blnFileExist(ByVal strFile As String) As Boolean
        blnFileExist = System.IO.File.Exists(strFile)
    End Function
End Class
