' Builds candidate domain names from pinyin syllable sets and checks whether each name is
' registered, showing progress and results in a grid. A timer polls two option controls and
' collects the chosen syllable sets and repeat pattern. The search button turns these into a
' "|"-separated list of comma-separated segments: text box entries, then syllables, then suffixes.
' AllRun then walks every combination on a background thread and adds one grid row per name.
' Eleven TsoDomain workers claim rows one at a time through the BuildRun flag, look each name up,
' and write the result back. They share NowDoid (rows added), DCount (rows claimed) and AllDoNums
' (the upper bound). Unregistered names go to NoDoList, where they can be priced, shown in
' NoRegDoBox1, or saved to a file.
Imports System.Threading
Public Class pinyin
    ''' <summary>
    ''' Three option controls placed side by side in BodyBox; only PinYin2 (syllable sets) and
    ''' PinYin3 (repeat pattern) are read by the timer.
    ''' </summary>
    Dim PinYin1 As New otherSet
    Dim PinYin2 As New otherSet
    Dim PinYin3 As New otherSet
    Dim Pin2SelStr As String
    Dim Pin3SelStr As String
    ''' <summary>
    ''' PinSelSel is the pattern text last shown in PinYinSelType. PinSelSel1 holds the chosen sets
    ''' as "|token|token", and PinSelSel2 is the freshly built text compared against it.
    ''' </summary>
    Dim PinSelSel As String
    Dim PinSelSel1 As String
    Dim PinSelSel2 As String
    Dim P0 As String  '拼音
    Dim P1 As String  '单个字母
    Dim P2 As String  '双字母
    Dim P3 As String  '3个字母
    Dim P4 As String  '4个字母
    Dim P5 As String  '5个字母
    ''' <summary>
    ''' Set only when the ABAB pattern is chosen with exactly two sets.
    ''' </summary>
    Dim IsABAB As Boolean
    '下面是主域名查询线程部分
    Dim myDoCmd As New domain
    Dim Whoislist As String = myDoCmd.WhoisTable
    Dim WhoisArr As Array = Split(Whoislist, "|")
    '下面是线程的初始化
    Dim MyTh(10) As Thread, BuTh As Thread, NowDoid As Integer = 0, DCount As Integer = 0, InputStr As String, AllDoNums As Double = 1, BuildRun As Integer = 0
    '下面是数据中心的获得方式
    Delegate Sub DelegateHandler(ByVal str As String)
    '下面是当前的价格情况
    Dim nowprice As Integer = 0
    ''' <summary>
    ''' Whole-yuan new and renewal prices of the name last clicked, taken from CpList; both are
    ''' reset to 0 before each lookup.
    ''' </summary>
    Dim xuuprice As Integer = 0
    Dim SelectDomain As String = ""
    '下面是当前的价格情况
    Dim CpList As Array = Split(CPRICE, "|")
    ''' <summary>
    ''' Lays out the form and the three option controls, then fills the syllable lists that
    ''' ReplacePstr substitutes for the tokens P0 to P5.
    ''' </summary>
    Private Sub pinyin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim myFx As New FormSet
        myFx.myFormSet(Me)
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        '下面是主容器初始化
        With BodyBox
            .Top = 60
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            ' Anchored on all four sides, so the container stretches with the form and keeps the
            ' 270-pixel left margin.
            .Anchor = (AnchorStyles.Top Or _
                       AnchorStyles.Bottom Or _
                       AnchorStyles.Right Or _
                       AnchorStyles.Left)
            .BackColor = Color.Silver
        End With
        '下面是控件初始化
        BodyBox.Controls.Add(PinYin1)
        With PinYin1
            .Top = 60
            .Left = 12
            ' _SelType tells each control which kind of choice it offers. The controls sit 158
            ' pixels apart.
            ._SelType = 0
            .BringToFront()
        End With
        BodyBox.Controls.Add(PinYin2)
        With PinYin2
            .Top = 60
            .Left = 170
            ._SelType = 1
            .BringToFront()
        End With

        BodyBox.Controls.Add(PinYin3)
        With PinYin3
            .Top = 60
            .Left = 328
            ._SelType = 2
            .BringToFront()
        End With
        ' P0 is every syllable and ends with a comma, so splitting it gives a trailing empty item.
        ' P1 to P5 group the same syllables by letter count, from one to five or more.
        P0 = "ao,ang,an,ai,a," & _
             "bu,bo,bing,bin,bie,biao,bi,beng,ben,bei,bao,bang,ban,bai,ba," & _
             "cuo,cun,cui,cuan,cu,cou,cong,ci,chuo,chun,chui,chuang,chuan,chuai,chua,chu,chou,chong,"
        P0 += "chi,cheng,chen,che,chao,chang,chan,chai,cha,ceng,cen,cei,ce,cao,cang,can,cai,ca,duo,dun,dui,duan,du,dou,dong,diu,ding,die,diao,dian,dia,di,deng,dei,"
        P0 += "den,de,dao,dang,dan,dai,da,er,eng,en,ei,e,fu,fou,fo,feng,fen,fei,fang,fan,fa,guo,gun,gui,guang,guan,guai,gua,gu,gou,gong,geng,gen,gei,ge,gao,gang,gan,gai,ga,huo,hun,hui,huang,"
        P0 += "huan,huai,hua,hu,hou,hong,heng,hen,hei,he,hao,hang,han,hai,ha,jun,jue,juan,ju,jiu,jiong,jing,jin,jie,jiao,jiang,jian,"
        P0 += "jia,ji,kuo,kun,kui,kuang,kuan,kuai,kua,ku,kou,kong,keng,ken,ke,kao,kang,kan,kai,ka,luo,lun,lve,lue,luan,lv,lu,lou,long,liu,ling,lin,lie,"
        P0 += "liao,liang,lian,lia,li,leng,lei,le,lao,lang,lan,lai,la,mu,mou,mo,miu,ming,min,mie,miao,mian,mi,meng,men,mei,me,mao,mang,man,mai,ma,m,nun,"
        P0 += "nuo,nve,nuan,nv,nu,nou,nong,niu,ning,nin,nie,niao,niang,nian,ni,ng,neng,nen,nei,ne,nao,"
        P0 += "nang , nan, nai, na, ou, o, pu, pou, po, ping, pin, pie, piao, pian, pi, peng, pen, pei, pao, pang, pan, pai, pa, qun, que, quan, qu, "
        P0 += "qiu , qiong, qing, qin, qie, qiao, qiang, qian, qia, qi, ruo, run, rui, ruan, ru, rou, rong, ri, reng, ren, re, rao, rang, ran, suo, "
        P0 += "sun, sui, suan, su, sou, song, si, shuo, shun, shui, shuang, shuan, shuai, shua, shu, shou, shi, sheng, shen, shei, she, shao, shang, "
        P0 += "shan, shai, sha, seng, sen, se, sao, sang, san, sai, sa, tuo, tun, tui, tuan, tu, tou, tong, ting, tie, tiao, tian, ti, teng, te, tao, "
        P0 += "tang, Tan, tai, ta, wu, wo, weng, wen, wei, wang, wan, wai, wa, xun, xue, xuan, xu, xiu, xiong, xing, xin, xie, xiao, xiang, xian, xia, "
        P0 += "xi, yun, yue, yuan, yu, you, yong, yo, ying, yin, yi, ye, yao, yang, yan, ya, zuo, zun, zui, zuan, zu, zou, zong, zi, zhuo, zhun, zhui, "
        P0 += "zhuang, zhuan, zhuai, zhua, zhu, zhou, zhong, zhi, zheng, zhen, zhei, zhe, zhao, zhang, zhan, zhai, zha, zeng, zen, zei, ze, zao, zang, "
        P0 += "zan, zai, za,"
        ' Strips the spaces from the later chunks, so " nan" becomes "nan" and no item carries
        ' blanks into a domain name.
        P0 = Replace(P0, " ", "")
        P1 = "a,e,m,o"
        P2 = "ao,an,ai,bu,bo,bi,ba,cu,ci,ce,ca,du,di,de,da,er,en,ei,fu,fo,fa,gu,ge,ga,hu,he,ha,ju,ji,ku,ke,ka,lv,lu,li,le,la," & _
             "mu,mo,mi,me,ma,nv,nu,ni,ng,ne,na,ou,pu,po,pi,pa,qu,qi,ru,ri,re,su,si,se,sa,tu,ti,te,ta,wu,wo,wa,xu,xi,yu,yo,yi,ye,ya,zu,zi,ze,za"
        P3 = "ang,bin,bie,ben,bei,bao,ban,bai,cuo,cun,cui,cou,chu,chi,che,cha,cen,cei,cao,can,cai,duo,dun,dui,dou,diu,die,dia,dei,den,dao,dan,dai,eng,fou,fen,fei,fan,guo,gun,gui,gua,gou,gen,gei,gao,gan,gai,huo,hun,hui,hua,hou,hen,hei,hao,han,hai,jun,jue,jiu,jin,jie,jia,kuo,kun,kui,kua,kou,ken,kao,kan,kai,luo,lun,lve,lue,lou,liu,lin,lie,lia,lei,lao,lan,lai,mou,miu,min,mie,men,mei,mao,man,mai,nun,nuo,nve,nou,niu,nin,nie,nen,nei,nao,nan,nai,pou,pin,pie,pen,pei,pao,pan,pai,qun,que,qiu,qin,qie,qia,ruo,run,rui,rou,ren,rao,ran,suo,sun,sui,sou,shu,shi,she,sha,sen,sao,san,sai,tuo,tun,tui,tou,tie,tao,Tan,tai,wen,wei,wan,wai,xun,xue,xiu,xin,xie,xia,yun,yue,you,yin,yao,yan,zuo,zun,zui,zou,zhu,zhi,zhe,zha,zen,zei,zao,zan,zai"
        P4 = "bing,biao,beng,bang,cuan,cong,chuo,chun,chui,chua,chou,chen,chao,chan,chai,ceng,cang,duan,dong,ding,diao,dian,deng,dang,feng,fang,guan,guai,gong,geng,gang,huan,huai,hong,heng,hang,juan,jing,jiao,jian,kuan,kuai,kong,keng,kang,luan,long,ling,liao,lian,leng,lang,ming,miao,mian,meng,mang,nuan,nong,ning,niao,nian,neng,nang,ping,piao,pian,peng,pang,quan,qing,qiao,qian,ruan,rong,reng,rang,suan,song,shuo,shun,shui,shua,shou,shen,shei,shao,shan,shai,seng,sang,tuan,tong,ting,tiao,tian,teng,tang,weng,wang,xuan,xing,xiao,xian,yuan,yong,ying,yang,zuan,zong,zhuo,zhun,zhui,zhua,zhou,zhen,zhei,zhao,zhan,zhai,zeng,zang"
        P5 = "chuan,chuai,chong,cheng,chang,guang,huang,jiong,jiang,kuang,liang,niang,qiong,qiang,shuan,shuai,sheng,shang,xiong,xiang,zhuan,zhuai,zhong,zheng,zhang,chuang,shuang,zhuang"
    End Sub
    Private Sub OtherSet1_Click(ByVal sender As Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub OtherSet1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    ''' <summary>
    ''' Polls the option controls instead of handling their events. Each pick is moved into this
    ''' form's fields, and the control's _SelStr is cleared so that the same pick is not taken
    ''' twice.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim mysel2, mysel3 As String
        mysel2 = PinYin2._SelStr
        mysel3 = PinYin3._SelStr
        If mysel2 <> "" Then
            Pin2SelStr = mysel2
            ' Every non-empty pick is appended, even a repeat, so choosing P2 twice yields
            ' "|P2|P2" and counts as two sets in Button2.
            PinSelSel1 = PinSelSel1 & "|" & Pin2SelStr
            PinYin2._SelStr = ""
        End If
        If mysel3 <> "" Then
            Pin3SelStr = mysel3
            PinYin3._SelStr = ""
        End If
        ' With no pattern chosen, the search behaves as plain AB, which simply concatenates the
        ' sets.
        If Pin3SelStr = "" Then Pin3SelStr = "AB"

        PinSelSel2 = "{" & PinSelSel1 & "}*{" & Pin3SelStr & "}"
        ' The label is rewritten only when the text changes, for example to "{|P2|P3}*{AB}".
        If PinSelSel2 <> PinSelSel Then
            PinSelSel = PinSelSel2
            PinYinSelType.Text = PinSelSel
        End If

    End Sub

    ''' <summary>
    ''' Resets the search to its starting state: the default text box entries, no syllable sets and
    ''' the AB pattern.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        TextBox1.Text = "i,u,cn"
        PinYin2._SelStr = ""
        ' Setting "AB" here rather than clearing it makes the next timer tick copy "AB" into
        ' Pin3SelStr.
        PinYin3._SelStr = "AB"
        PinSelSel1 = ""
        PinSelSel2 = "{}*{AB}"
    End Sub

    ''' <summary>
    ''' Turns the chosen sets and pattern into the segment string, stops any running search, clears
    ''' the grid, and starts a new producer thread and new workers.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If SoftBuy = False Then
            MsgBox("抱歉，该功能暂未对普通用户开放")
            Exit Sub
        End If
        Dim mystr As Object, mystr1 As Object, FirstSet As Object, SecondSet As Object, nextstr As String, PinSets
        nextstr = ""
        If PinSelSel1 = "" Then
            MsgBox("请选择拼音类型（可多选）")
            Exit Sub
        Else
            IsABAB = False
            ' Because PinSelSel1 starts with "|", element 0 is empty and UBound equals the number
            ' of sets: "|P2|P3" splits to {"", "P2", "P3"}, whose UBound is 2.
            PinSets = Split(PinSelSel1, "|")
            Select Case Pin3SelStr
                Case "AA"
                    If UBound(PinSets) = 1 Then
                        FirstSet = PinSets(1)
                        mystr1 = ReplacePstr(FirstSet)
                        mystr = Split(mystr1, ",")
                        ' Doubles each syllable of the single set. For P1, "a,e,m,o" becomes
                        ' "aa,ee,mm,oo,".
                        For k9 = 0 To UBound(mystr)
                            nextstr = nextstr & mystr(k9) & mystr(k9) & ","
                        Next
                    Else
                        MsgBox("AA模式只针对单拼音查询方式，其他方式默认采用AB模式")
                        nextstr = ReplacePstr(PinSelSel1)
                    End If
                Case "AAB"
                    Select Case UBound(PinSets)
                        Case 2
                            FirstSet = PinSets(1)
                            SecondSet = PinSets(2)
                            mystr1 = ReplacePstr(FirstSet)
                            mystr = Split(mystr1, ",")
                            For k9 = 0 To UBound(mystr)
                                nextstr = nextstr & mystr(k9) & mystr(k9) & ","
                            Next
                            ' The doubled first set becomes one segment and the second set
                            ' another. P1 with P2 gives "aa,ee,mm,oo,|ao,an,…", so names run aaao,
                            ' aaan and so on.
                            nextstr = nextstr & "|" & ReplacePstr(SecondSet)
                        Case Else
                            MsgBox("AAB模式只针对双拼音查询方式，其他方式默认采用AB模式")
                            nextstr = ReplacePstr(PinSelSel1)
                    End Select
                Case "ABB"
                    Select Case UBound(PinSets)
                        Case 2
                            FirstSet = PinSets(1)
                            SecondSet = PinSets(2)
                            mystr1 = ReplacePstr(SecondSet)
                            mystr = Split(mystr1, ",")
                            For k9 = 0 To UBound(mystr)
                                nextstr = nextstr & mystr(k9) & mystr(k9) & ","
                            Next
                            ' FirstSet is still a raw token such as "P2" here. The ReplacePstr call
                            ' further down expands it.
                            nextstr = FirstSet & "|" & nextstr
                        Case Else
                            MsgBox("ABB模式只针对双拼音查询方式，其他方式默认采用AB模式")
                            nextstr = ReplacePstr(PinSelSel1)
                    End Select
                Case "AABB"
                    Select Case UBound(PinSets)
                        Case 2
                            FirstSet = PinSets(1)
                            SecondSet = PinSets(2)
                            mystr1 = ReplacePstr(FirstSet)
                            mystr = Split(mystr1, ",")
                            For k9 = 0 To UBound(mystr)
                                nextstr = nextstr & mystr(k9) & mystr(k9) & ","
                            Next
                            ' Both sets are doubled into separate segments, so P1 with P2 yields
                            ' names such as "aaaoao".
                            nextstr = nextstr & "|"
                            mystr1 = ReplacePstr(SecondSet)
                            mystr = Split(mystr1, ",")
                            For k9 = 0 To UBound(mystr)
                                nextstr = nextstr & mystr(k9) & mystr(k9) & ","
                            Next
                        Case Else
                            MsgBox("AABB模式只针对双拼音查询方式，其他方式默认采用AB模式")
                            nextstr = ReplacePstr(PinSelSel1)
                    End Select
                Case "ABAB"
                    Select Case UBound(PinSets)
                        Case 2
                            ' No segment is built here, so nextstr stays empty and only the text
                            ' box and suffix segments remain.
                            IsABAB = True

                            MsgBox("该功能正在开发中")
                        Case Else
                            MsgBox("ABAB模式只针对双拼音查询方式，其他方式默认采用AB模式")
                            nextstr = ReplacePstr(PinSelSel1)
                    End Select
                Case Else
                    nextstr = ReplacePstr(PinSelSel1)
            End Select
        End If
        ' False converts to 0, which frees the claim flag that TsoDomain takes with
        ' Interlocked.Exchange.
        BuildRun = False
        ' On the first search BuTh and the MyTh entries are Nothing; Resume Next passes over those
        ' failed Abort calls.
        On Error Resume Next
        BuTh.Abort()
        For k9 = 0 To 10
            MyTh(k9).Abort()
        Next
        DataGridView2.Rows.Clear()
        ' The suffixes picked in MoreDos1 become the last segment, with their "|" separators
        ' turned into commas so they stay one segment.
        Dim myDoStr As String = MoreDos1.MySelDoList
        myDoStr = Replace(myDoStr, "|", ",")  '域名添加的部分
        nextstr = ReplacePstr(nextstr)  '域名添加的部分
        ' Segments run in this order: text box entries, syllable segments, suffixes. With
        ' "i,u,cn", P1 under AB and a suffix list such as ".com", this gives
        ' "i,u,cn,,||a,e,m,o|.com" before cleanup.
        nextstr = TextBox1.Text & ",,||" & nextstr & "|" & myDoStr
        '给过滤成可以清理的格式
        While InStr(nextstr, "||") <> 0
            nextstr = Replace(nextstr, "||", "|")
        End While
        While InStr(nextstr, ",,") <> 0
            nextstr = Replace(nextstr, ",,", ",")
        End While
        ' Counters are reset before any thread starts, so the workers see NowDoid, DCount and
        ' AllDoNums for this search only.
        InputStr = nextstr
        NowDoid = 0
        DCount = 0
        AllDoNums = 1
        BuTh = New Thread(AddressOf AllRun)
        BuTh.Start()
        Dim Dttt1, Dttt2 As Date
        Dttt1 = Now()
        Dttt2 = Now()
        ' Keeps the interface responsive for about a second so AllRun can add rows and set
        ' AllDoNums before any worker checks them.
        While Math.Abs(DateDiff(DateInterval.Second, Dttt1, Dttt2)) < 1
            Application.DoEvents()
            Dttt2 = Now()
        End While
        '==================新版域名数据库启动===============
        For k9 = 0 To 10
            ' Starts eleven workers, one for each MyTh slot from 0 to 10.
            MyTh(k9) = New Thread(AddressOf TsoDomain)
            MyTh(k9).Start()
        Next
    End Sub
    ''' <summary>
    ''' Replaces every P0 to P5 token in the text with its comma-separated syllable list. Replacing
    ''' P0 first cannot create a new token, because none of the lists contain "P" followed by a
    ''' digit.
    ''' </summary>
    Function ReplacePstr(ByVal Px)
        Dim mybl As Object = Px
        mybl = Replace(mybl, "P0", P0)
        mybl = Replace(mybl, "P1", P1)
        mybl = Replace(mybl, "P2", P2)
        mybl = Replace(mybl, "P3", P3)
        mybl = Replace(mybl, "P4", P4)
        mybl = Replace(mybl, "P5", P5)
        Return mybl
    End Function
    ''' <summary>
    ''' Producer thread. It splits the checked input into segments and counts through every
    ''' combination like an odometer, with the last segment turning fastest. Each combination is
    ''' sent to the grid as a new row numbered by NowDoid.
    ''' </summary>
    Sub AllRun()
        Dim nextDo As String = "", nextDo2 As String = ""
        ' Rows of tso are segments and columns are items. An item left as "" marks the end of a
        ' segment, so a segment can hold at most 2501 items.
        Dim tso(100, 2500) As String
        Dim Nowl(100) As Integer
        Dim ArrSp As Array
        Dim DCmax As Integer = 0
        Dim DCArr As Array
        Dim InputStrChg As String = myDoCmd.ChgStr(InputStr)
        '*******获得合法字符串**************
        If myDoCmd.validate(InputStrChg) = False Then
            ' No name can be made, so the workers have nothing to wait for and end.
            AllDoNums = 0
            ' Exit path when validation fails.
            Exit Sub
        Else
            DCArr = Split(InputStrChg, "|")
            DCmax = UBound(DCArr)
        End If
        ' Resized to the real segment count. The nested loop then blanks every cell so that unused
        ' slots read as end markers.
        ReDim tso(DCmax, 2500)
        For k1 = 0 To DCmax
            For k2 = 0 To 2500
                tso(k1, k2) = ""
            Next
        Next
        ReDim Nowl(DCmax)
        For k1 = 0 To DCmax
            Nowl(k1) = 0
            ArrSp = Split(DCArr(k1), ",")
            ' The product of the item counts of all segments, with empty items included. Workers
            ' stop claiming rows once DCount reaches it.
            AllDoNums = AllDoNums * (UBound(ArrSp) + 1)
            For k3 = 0 To UBound(ArrSp)
                tso(k1, k3) = ArrSp(k3)
            Next
        Next
        ' Worked example with segments {x,y,""} and {1,2,""}. The passes produce x1 and x2. At
        ' (0,2) the empty item carries to (1,0), producing y1 and y2. At (2,0) the first segment
        ' is empty and the loop ends, after four names.
        While tso(0, Nowl(0)) <> ""
            Application.DoEvents()
            Dim Nsl As String = ""
            For k3 = 0 To DCmax
                If tso(k3, Nowl(k3)) <> "" Then
                    Nsl = Nsl & tso(k3, Nowl(k3))
                Else
                    Nsl = ""
                    ' An empty item in the first segment means every combination is done, so
                    ' nothing is emitted.
                    If k3 < 1 Then
                        Exit For
                    Else
                        For k4 = k3 To DCmax
                            Nowl(k4) = 0
                        Next
                        ' Setting the last index to -1 means the increment after the loop brings
                        ' it to 0. A carry pass emits no name, and a carry can ripple further on
                        ' the next pass.
                        Nowl(DCmax) = -1
                        Nowl(k3 - 1) = Nowl(k3 - 1) + 1
                        Exit For
                    End If
                End If
            Next
            Nowl(DCmax) = Nowl(DCmax) + 1
            If Nsl <> "" Then
                Dim myId As Integer = NowDoid
                Dim myInput As String
                myInput = myId & "|" & Nsl
                Dim muop As DelegateHandler
                muop = New DelegateHandler(AddressOf GridViewCmd3)
                ' Invoke runs GridViewCmd3 on the UI thread and waits for it, so the row exists
                ' before NowDoid is raised.
                Me.Invoke(muop, myInput)
                ' Counted once the row is in the grid, so no worker claims a row not yet added.
                NowDoid += 1
            End If
            Thread.Sleep(10)
        End While

    End Sub

    ''' <summary>
    ''' Worker loop. Under the BuildRun flag it claims the next row index through DCount, skips rows
    ''' that are not yet added or are blank, then queries the name outside the flag and reports the
    ''' status and dates back to the grid.
    ''' </summary>
    Private Sub TsoDomain()
        ' Lets the worker read DataGridView2 cells directly. Writes still go through Invoke.
        Control.CheckForIllegalCrossThreadCalls = False
        On Error Resume Next
        ' Under Mono On Error Resume Next swallows the abort of Button2, so the loop ends on it.
        While (Thread.CurrentThread.ThreadState And ThreadState.AbortRequested) = 0
            ' Once as many rows have been claimed as AllDoNums allows, the worker ends.
            If DCount >= AllDoNums Then
                Exit Sub
            End If
            Application.DoEvents()
            ' Exchange returns the previous value. Only the thread that finds 0 holds the claim
            ' until it stores False (0) again.
            If Interlocked.Exchange(BuildRun, 1) = 0 Then '一次只有一个线程取号
                DCount += 1
                ' Claim n becomes zero-based row n-1. For example, the third claim takes row 2.
                Dim mydelloc As Double = DCount - 1
                ' The producer has not yet added this row, so the claim is undone and the row is
                ' tried again on a later pass.
                If NowDoid < DCount Then  '如果越界了跳过去
                    DCount -= 1
                    BuildRun = False
                Else '这里开始执行命令查询列表，减少了域名数的等待时间
                    Dim DoName As String = DataGridView2.Rows(mydelloc).Cells(1).Value
                    ' A blank row is handed back before the claim is released, like the one above.
                    If Trim(DoName) = "" Then
                        DCount -= 1
                        BuildRun = False
                    Else
                        ' The flag is released before the slow lookup, so other workers can claim
                        ' rows while this one waits.
                        BuildRun = False
                        Dim mymuop As DelegateHandler
                        mymuop = New DelegateHandler(AddressOf GridViewCmd1)
                        ' Marks the row as being queried before the lookup starts.
                        Me.Invoke(mymuop, CStr(mydelloc))
                        ' "no" means unregistered and "" a failed lookup. Any other answer is split
                        ' on "|" into three dates at indices 0, 1 and 2. UPERR, CRERR or EXERR in a
                        ' slot marks a date that could not be read.
                        Dim myDoStr As String = myDoCmd.DoMainIsReg(DoName)
                        Dim myinf As String = "no"
                        Dim myInfArr As Array
                        Dim CrTime, UpTime, ExTime As String
                        Dim tmpinfo As Date
                        CrTime = "未知"
                        UpTime = "未知"
                        ExTime = "未知"
                        If myDoStr = "no" Then
                            myinf = "未被注册"
                        ElseIf myDoStr = "" Then
                            myinf = "获取失败"
                        Else
                            myinf = "已被注册"
                            myInfArr = Split(myDoStr, "|")
                            If UBound(myInfArr) >= 2 Then
                                ' Slot 1 is the creation date, slot 0 the update date and slot 2
                                ' the expiry date. They fill grid columns 4, 5 and 6 in that
                                ' order.
                                CrTime = myInfArr(1)
                                If CrTime <> "CRERR" Then
                                    tmpinfo = CDate(CrTime)
                                    ' Readable dates are reformatted as year, month and day in
                                    ' Chinese form.
                                    CrTime = Format(tmpinfo, "yyyy年MM月dd日")
                                Else
                                    CrTime = "获取失败"
                                End If
                                UpTime = myInfArr(0)
                                If UpTime <> "UPERR" Then
                                    tmpinfo = CDate(UpTime)
                                    UpTime = Format(tmpinfo, "yyyy年MM月dd日")
                                Else
                                    UpTime = "获取失败"
                                End If
                                ExTime = myInfArr(2)
                                If ExTime <> "EXERR" Then
                                    tmpinfo = CDate(ExTime)
                                    ExTime = Format(tmpinfo, "yyyy年MM月dd日")
                                Else
                                    ExTime = "获取失败"
                                End If

                            Else
                                CrTime = "未知"
                                UpTime = "未知"
                                ExTime = "未知"
                            End If
                        End If
                        Dim myInput As String
                        ' The message is "row|status|created|updated|expiry|name", which
                        ' GridViewCmd2 splits by position.
                        myInput = mydelloc & "|" & myinf & "|" & CrTime & "|" & UpTime & "|" & ExTime & "|" & DoName
                        Dim muop As DelegateHandler
                        muop = New DelegateHandler(AddressOf GridViewCmd2)
                        Me.Invoke(muop, myInput)
                        Thread.Sleep(10)
                    End If
                End If
            End If
        End While
    End Sub
    ''' <summary>
    ''' Runs on the UI thread through Invoke and marks the row given by its index string as being
    ''' queried.
    ''' </summary>
    Private Sub GridViewCmd1(ByVal Para As String)  '改变中间状态值
        Dim Hang As Double = CDbl(Para)
        DataGridView2.Rows(Hang).Cells(2).Value = "正在查询"
    End Sub
    ''' <summary>
    ''' Runs on the UI thread and writes a worker's result into its row. Unregistered names are also
    ''' colored blue and added to NoDoList.
    ''' </summary>
    Private Sub GridViewCmd2(ByVal Dnall As String)  '列表改变值
        Dim myarr As Array = Split(Dnall, "|")
        Dim mystr As String
        Dim DoRow As Double
        DoRow = CDbl(myarr(0))
        mystr = myarr(1)
        Dim CrTime, UpTime, ExTime, DoName As String
        CrTime = myarr(2)
        UpTime = myarr(3)
        ExTime = myarr(4)
        DoName = myarr(5)

        DataGridView2.Rows(DoRow).Cells(2).Value = "查询结束"
        DataGridView2.Rows(DoRow).Cells(3).Value = mystr
        If mystr = "未被注册" Then
            DataGridView2.Rows(DoRow).Cells(3).Style.ForeColor = Color.Blue
            NoDoList.Items.Add(DoName)
        End If
        DataGridView2.Rows(DoRow).Cells(4).Value = CrTime
        DataGridView2.Rows(DoRow).Cells(5).Value = UpTime
        DataGridView2.Rows(DoRow).Cells(6).Value = ExTime
        ' Column 7 has no source in the lookup, so it is always shown as unknown.
        DataGridView2.Rows(DoRow).Cells(7).Value = "未知"

    End Sub
    ''' <summary>
    ''' Runs on the UI thread through Invoke from AllRun, with "id|name". It appends a row when the
    ''' id reaches the row count, then fills the number, the name and placeholder statuses.
    ''' </summary>
    Private Sub GridViewCmd3(ByVal Dnall As String)  '添加一行
        On Error Resume Next
        '增加一行
        Dim myarr As Array = Split(Dnall, "|")
        Dim mystr As String
        Dim DoRow As Double
        DoRow = CDbl(myarr(0))
        mystr = myarr(1)
        ' Ids arrive in order from 0, so a new row is needed each time the id equals the current
        ' row count.
        If DoRow >= DataGridView2.Rows.Count Then
            DataGridView2.Rows.Add()
        End If
        ' The displayed number is one-based: id 0 shows as 1.
        DataGridView2.Rows(DoRow).Cells(0).Value = DoRow + 1
        DataGridView2.Rows(DoRow).Cells(1).Value = mystr
        DataGridView2.Rows(DoRow).Cells(2).Value = "等待查询"
        DataGridView2.Rows(DoRow).Cells(3).Value = "未知"
        DataGridView2.Rows(DoRow).Cells(4).Value = "未知"
        DataGridView2.Rows(DoRow).Cells(5).Value = "未知"
        DataGridView2.Rows(DoRow).Cells(6).Value = "未知"
        DataGridView2.Rows(DoRow).Cells(7).Value = "未知"

    End Sub

    ''' <summary>
    ''' A press in the 32-by-32 square at the top-right corner hides the box. A press anywhere else
    ''' is passed to DoDragC with the box.
    ''' </summary>
    Private Sub NoRegDoBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NoRegDoBox1.MouseDown
        If e.X < NoRegDoBox1.Width - 32 Or e.Y > 32 Then
            DoDragC(NoRegDoBox1)
        Else
            NoRegDoBox1._Vistable = False
        End If
    End Sub

    ''' <summary>
    ''' A click on an unregistered status looks up the price of that row's suffix and, if one is
    ''' found, fills NoRegDoBox1 with the name and prices.
    ''' </summary>
    Private Sub DataGridView2_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next
        Dim myval As String = DataGridView2.SelectedCells().Item(0).Value.ToString
        If myval = "未被注册" Then
            Dim howrow As Double, myd2 As String, myd3 As Object
            howrow = DataGridView2.SelectedCells(0).RowIndex
            '*************************************修改时间2010-08-15
            myd2 = DataGridView2.Rows(howrow).Cells(1).Value.ToString
            nowprice = 0
            xuuprice = 0
            ' Drops everything up to and including the first dot, so "abc.com.cn" gives "com.cn".
            ' With no dot, InStr returns 0, the prefix is empty, and Replace returns the whole
            ' name.
            myd3 = Replace(myd2, Strings.Left(myd2, InStr(myd2, ".")), "")
            ' CpList is read as suffix, new price, renewal price, with scanning from index 1. The
            ' loop runs to the end, so the last matching suffix wins.
            For i3 = 1 To UBound(CpList)
                If CpList(i3) = myd3 Then
                    ' The price is stored in hundredths. "5500"/100 gives 55; "3050"/100 gives
                    ' 30.5, which rounds to even, so 30 goes into the Integer.
                    Me.nowprice = CInt(CpList(i3 + 1)) / 100
                    Me.xuuprice = CInt(CpList(i3 + 2)) / 100
                End If
            Next
            Dim SelectDomain2 As String
            SelectDomain2 = myd2
            ' A price of 0 or less stops here. Prices above 30 fill the box; prices from 1 to 30
            ' only get a message. The box is shown after either of those two branches.
            If nowprice <= 0 Then
                MsgBox("该域名不再本软件可注册范围内，请返回")
                Exit Sub
            ElseIf nowprice > 30 Then
                NoRegDoBox1._DomainInfo = "注册" & SelectDomain2 & "，单价：" & nowprice & "元"
                NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
                NoRegDoBox1._NewPrice = nowprice
                NoRegDoBox1._RePrice = xuuprice
                NoRegDoBox1._ThisDomain = SelectDomain2
            Else
                MsgBox("该域名不在本站可注册域名范围内")
            End If
            NoRegDoBox1._Vistable = True
        End If
    End Sub

    ''' <summary>
    ''' Applies the same suffix and price lookup as the grid click, but to the name picked in
    ''' NoDoList, which is kept in SelectDomain.
    ''' </summary>
    Private Sub NoDoList_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NoDoList.SelectedIndexChanged
        If NoDoList.SelectedItem Is Nothing Then Exit Sub
        SelectDomain = NoDoList.SelectedItem.ToString
        '现在开始判断域名是否在我的域名库中
        Dim myd3 As Object
        nowprice = 0
        xuuprice = 0
        myd3 = Replace(SelectDomain, Strings.Left(SelectDomain, InStr(SelectDomain, ".")), "")
        For i3 = 1 To UBound(CpList)
            If CpList(i3) = myd3 Then
                Me.nowprice = CInt(CpList(i3 + 1)) / 100
                Me.xuuprice = CInt(CpList(i3 + 2)) / 100
            End If
        Next
        Dim SelectDomain2 As String
        SelectDomain2 = SelectDomain
        If nowprice <= 0 Then
            MsgBox("该域名不再本软件可注册范围内，请返回")
            Exit Sub
        ElseIf nowprice > 30 Then
            NoRegDoBox1._DomainInfo = "注册" & SelectDomain2 & "，单价：" & nowprice & "元"
            NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
            NoRegDoBox1._NewPrice = nowprice
            NoRegDoBox1._RePrice = xuuprice
            NoRegDoBox1._ThisDomain = SelectDomain2
        Else
            MsgBox("该域名不在本站可注册域名范围内")
        End If
        ' Reached after the priced branch and the 1 to 30 branch alike; only a price of 0 or less
        ' exits before it.
        NoRegDoBox1._Vistable = True
    End Sub

    Private Sub ClearNodo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearNodo.Click
        NoDoList.Items.Clear()
    End Sub

    ''' <summary>
    ''' Joins every name in NoDoList with line breaks and writes them to a timestamped file under
    ''' the program folder.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        On Error Resume Next
        Dim mystr As String = ""
        ' Resume Next covers the pass where the index reaches Items.Count.
        For i As Integer = 0 To NoDoList.Items.Count
            Application.DoEvents()
            If mystr = "" Then
                mystr = NoDoList.Items(i).ToString
            Else
                mystr = mystr & vbCrLf & NoDoList.Items(i).ToString
            End If
        Next
        ' The folder is "拼音域名查询结果" under the startup path, and TIMEFILE supplies the file name.
        Dim TxtPath As String = Application.StartupPath & "\拼音域名查询结果\" & TIMEFILE()
        RemDolist(TxtPath, mystr)
        ' Its errors are passed over, so the file itself shows whether it was written.
        If blnFileExist(TxtPath) Then
            MsgBox("文件保存成功，路径为：" & TxtPath)
        Else
            MsgBox("文件保存失败，路径为：" & TxtPath)
        End If
    End Sub
    ''' <summary>
    ''' Creates the file with a single empty line when it is missing, then hands the text to
    ''' writetext with mode 2.
    ''' </summary>
    Private Sub RemDolist(ByVal TxtPath As String, ByVal TxtValue As String)
        If blnFileExist(TxtPath) = False Then '如果没有此文件则创建
            Dim FS As New IO.StreamWriter(TxtPath)
            FS.WriteLine("")
            FS.Close()
        End If
        writetext(TxtPath, 2, TxtValue)
    End Sub
    ''' <summary>
    ''' Drops the last path part and checks that folder. For example, "C:\a\b.txt" becomes "C:\a\",
    ''' and Directory.Exists is called on that.
    ''' </summary>
    Private Function blnDirExist(ByVal strPath As String) As Boolean
        Dim StrArray As String() = strPath.Split("\")
        Dim i As Integer
        strPath = String.Empty
        For i = 0 To StrArray.Length - 2
            strPath &= StrArray(i) & "\"
        Next
        Return System.IO.Directory.Exists(strPath)
    End Function

    Private Function blnFileExist(ByVal strFile As String) As Boolean
        Return System.IO.File.Exists(strFile)
    End Function
End Class
