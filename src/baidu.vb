' Walks numbered encyclopedia entry ids on worker threads, fetches each entry page, turns its
' title into full-pinyin and initial-letter strings through the ziyin table, and lists candidate
' domain names (pinyin plus each suffix in ChaPara6) in DataGridView2. Three thread pools pass
' work through pipe-delimited strings: Ciji_sub fetches pages, and DoArrInGrid, run through
' Invoke, adds rows and appends to DoGridList (entry id with its row indexes) and DoGridArr (row
' index with domain). ViewPV drains DoGridList to fetch a view count per entry, and TsoDomain
' drains DoGridArr to check registration; both write back through Invoke. Button2 must run after
' BaiduSeting1 holds _ChaPara, and it aborts earlier workers before starting new ones. The
' connection opened in Load is used from the UI thread and the Ciji_sub threads, and MaxBdid is
' read from and written back to the MaxBdid table so a later run can continue past it.
Imports System.Data.OleDb
Imports System.IO
Imports System.Threading
Public Class baidu
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Raw "|"-separated settings string; its parts 0 to 5 go into ChaPara1 to ChaPara6 in
    ''' Button2_Click.
    ''' </summary>
    Dim BdParaS As String
    ''' <summary>
    ''' By use below: ChaPara1 is the allowed title lengths, ChaPara2 the title filter mode,
    ''' ChaPara3 the id walk mode, ChaPara5 the allowed pinyin lengths matched as ",n," and ChaPara6
    ''' the suffix list.
    ''' </summary>
    Dim ChaPara1, ChaPara2, ChaPara3, ChaPara4, ChaPara5, ChaPara6 As String
    ''' <summary>
    ''' Counts titles rejected by ChaPara2 and every pass of the candidate loop; nothing here resets
    ''' it between runs.
    ''' </summary>
    Dim allNums As Integer = 0
    ''' <summary>
    ''' Consecutive short-page count across all fetch threads; any page longer than 100 characters
    ''' sets it back to 0.
    ''' </summary>
    Dim noui As Integer = 0
    ''' <summary>
    ''' Last id handed out by Ciji_sub; written under SyncLock ThCai, also when getWebTxt steps it
    ''' back.
    ''' </summary>
    Dim myui As Integer = 0
    ''' <summary>
    ''' Number of grid rows DoArrInGrid has filled; row index is cni - 1.
    ''' </summary>
    Dim cni As Integer = 0
    Dim okNums As Integer = 0
    Dim nowPVid As Integer = 0
    Dim oldWordId As Integer = 0
    Dim oldWordPV As String = ""
    ''' <summary>
    ''' Highest entry id seen, loaded in baidu_Load and saved by getWebTxt after each accepted page.
    ''' </summary>
    Dim MaxBdid As Integer = 0
    Dim ConnStr As String = "provider=microsoft.jet.oledb.4.0;data source=" & Application.StartupPath & "\access\myword.mdb"
    Dim Conn As OleDbConnection
    Dim nowprice As Integer = 0
    Dim xuuprice As Integer = 0
    Dim SelectDomain As String = ""
    ''' <summary>
    ''' Searched in DataGridView2_CellContentClick: a suffix at index i is followed by its two
    ''' prices at i + 1 and i + 2, each divided by 100.
    ''' </summary>
    Dim CpList As Array = Split(Module1.CPRICE, "|")
    ''' <summary>
    ''' Never set back to True, so the limit message shows once per form instance even across
    ''' several starts.
    ''' </summary>
    Dim XianRun As Boolean = True
    ''' <summary>
    ''' Shared by all four fetch threads and incremented without a lock, so the limit of 100 counts
    ''' pages across them together.
    ''' </summary>
    Dim CaiRunNums As Integer = 0
    Dim Thi As Integer = 0
    ''' <summary>
    ''' Queue of "|id#,row,row" items, written by DoArrInGrid and taken by ViewPV, always under
    ''' SyncLock ThPv.
    ''' </summary>
    Dim DoGridList As String = ""
    ''' <summary>
    ''' Queue of "|row,domain" items, written by DoArrInGrid and taken by TsoDomain under the same
    ''' SyncLock ThPv.
    ''' </summary>
    Dim DoGridArr As String = ""
    ''' <summary>
    ''' These sizes must match the loops in Button2_Click and Button3_Click.
    ''' </summary>
    Dim ThCai(3) As Threading.Thread
    Dim ThPv(5) As Threading.Thread
    Dim ThDo(10) As Threading.Thread

    ''' <summary>
    ''' All grid and label updates from worker threads go through Me.Invoke with one string, so
    ''' results are packed with "|" and split again on the UI thread.
    ''' </summary>
    Public Delegate Sub DelegateHandler(ByVal str As String)

    Private Sub baidu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Twenty worker threads make HTTP requests; without this, the default limit of two
        ' connections per host would queue them.
        Net.ServicePointManager.DefaultConnectionLimit = 256
        Conn = New OleDbConnection(ConnStr)
        ' The connection stays open for the life of the form; getWebTxt and RepTxt run commands on
        ' it from worker threads.
        Conn.Open()
        Dim FsT As New FormSet : FsT.myFormSet(Me)
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        With Me.BodyBox
            .Top = 60
            .Height = Me.Height - 80 - 24
            .Left = 270
            .Width = Me.Width - 290
            .Anchor = AnchorStyles.Bottom + AnchorStyles.Top + AnchorStyles.Left + AnchorStyles.Right
            .BackColor = System.Drawing.Color.Silver
        End With

        Dim cms As String
        ' A one-row table with id=1 holds the id to continue from; if the row is missing, MaxBdid
        ' stays 0.
        cms = "select GetBDid from MaxBdid where id=1"
        Dim cmd As OleDbCommand
        cmd = New OleDbCommand(cms, Conn)
        Dim dr As OleDbDataReader
        dr = cmd.ExecuteReader
        If dr.Read Then
            MaxBdid = dr(0)
        End If
        dr.Close()
    End Sub
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        With Me.BaiduSeting1
            ' Centres the settings panel in the form before showing it.
            .Left = (Me.Width - .Width) / 2
            .Top = (Me.Height - .Height) / 2
            .Visible = True
            .BringToFront()
        End With
    End Sub
    Private Sub BaiduSeting1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BaiduSeting1.Load

    End Sub
    Private Sub BaiduSeting1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles BaiduSeting1.MouseDown
        DoDragC(Me.BaiduSeting1)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' _ChaPara needs at least six "|" parts; fewer throws here, before any thread starts.
        BdParaS = Me.BaiduSeting1._ChaPara
        Dim WZ As Array = Split(BdParaS, "|")
        ' The leading comma lets getWebTxt match a length as ",n": WZ(0) "2,3,4" becomes ",2,3,4",
        ' and a 3-character title finds ",3".
        ChaPara1 = "," & WZ(0)
        ChaPara2 = WZ(1)
        ChaPara3 = WZ(2)
        ChaPara4 = WZ(3)
        ChaPara5 = WZ(4)
        ChaPara6 = WZ(5)
        ' The workers of an earlier start stop first: their slots are reused below.
        Button3_Click(sender, e)

        ' Four fetch threads, six view-count threads and ten domain threads; all run until
        ' aborted, and the fetch threads also stop themselves at the trial limit.
        For i As Integer = 0 To 3
            ThCai(i) = New Thread(AddressOf Ciji_sub)
            ThCai(i).Start()
        Next
        For ipv As Integer = 0 To 5
            ThPv(ipv) = New Thread(AddressOf ViewPV)
            ThPv(ipv).Start()
        Next
        For idao As Integer = 0 To 9
            ThDo(idao) = New Thread(AddressOf TsoDomain)
            ThDo(idao).Start()
        Next
    End Sub

    Private Sub Ciji_sub()
        '启动查询入口子程
        Application.DoEvents()

        ' Each worker tests its own abort flag so Button3_Click can end the loop.
        While (Thread.CurrentThread.ThreadState And ThreadState.AbortRequested) = 0
            CaiRunNums += 1
            ' Mode 1 counts up from the shared myui, mode 2 continues past the stored MaxBdid, and
            ' mode 3 picks a random id from 0 to MaxBdid. Any other value acts like mode 1. One
            ' walker at a time takes its id.
            Dim Tid As Integer
            SyncLock ThCai
                Select Case CInt(ChaPara3)
                    Case 1
                        myui = myui + 1
                    Case 2
                        MaxBdid = MaxBdid + 1
                        myui = MaxBdid
                    Case 3
                        ' Rnd returns a value from 0 up to but not including 1, and assigning to
                        ' an Integer rounds: with MaxBdid 5000, Rnd 0.99995 gives 4999.75, which
                        ' becomes 5000.
                        myui = Rnd() * MaxBdid
                    Case Else
                        myui = myui + 1
                End Select
                Tid = myui
            End SyncLock

            ' The URL uses the local Tid taken under the lock, so later changes to myui by other
            ' threads do not affect this request.
            Dim cjUrl As String = "http://baike.baidu.com/view/" & Tid & ".htm"
            getWebTxt(cjUrl, Tid)
            Threading.Thread.Sleep(100)
            ' Each thread leaves its loop once the shared count reaches 100 when Module1.SoftBuy
            ' is False.
            If (CaiRunNums >= 100) And Module1.SoftBuy = False Then
                If XianRun Then
                    XianRun = False
                    MsgBox("非VIP用户最多每次只能查询100条记录，请尊重开发者的劳动成果，请支持原创作者，请支持国产软件")
                End If
                Exit While
            End If
        End While
    End Sub
    Private Sub getWebTxt(ByVal Url As String, ByVal Tid As Integer)
        ' Any failed fetch, missing array part or database error moves on to the next statement
        ' instead of ending the worker thread.
        On Error Resume Next
        Dim allgems As Double = 0
        Dim webGetter As New GetHtml
        Dim wzhtml As String = webGetter.GetHTML(Url, "GB2312")
        Dim jdnums As Integer = 0

        Dim DelTxtDh As DelegateHandler
        DelTxtDh = AddressOf LabelTxt
        ' Invoke waits until LabelTxt has run on the UI thread.
        Me.Invoke(DelTxtDh, "正在检索百度词条ID号：" & Tid)

        Dim arrgz As Array
        Dim pygzarr As Array
        Dim jpgzarr As Array
        Dim qpgz, jpgz As String
        Dim arrsize, arrsxh As Integer
        Dim wzname As String
        ' Pages of 100 characters or fewer count as missing entries and go to the noui branch.
        If Len(wzhtml) > 100 Then
            noui = 0
            ' The title is the text between "<title>" and the suffix shown, trimmed.
            wzname = Trim(BdGet.GetLabel(wzhtml, "<title>", "_百度百科</title>"))


            ' "1" keeps titles whose CharacterLen is twice Len, "2" those where they are equal,
            ' and "3" either; any other value counts the page but keeps the title. A rejected
            ' title returns before the MaxBdid update.
            Select Case ChaPara2
                Case "1"
                    If Not BdGet.CharacterLen(wzname) = Len(wzname) * 2 Then
                        allNums = allNums + 1
                        Exit Sub
                    End If
                Case "2"
                    If Not BdGet.CharacterLen(wzname) = Len(wzname) Then
                        allNums = allNums + 1
                        Exit Sub
                    End If
                Case "3"
                    If Not (BdGet.CharacterLen(wzname) = Len(wzname) Or BdGet.CharacterLen(wzname) = Len(wzname) * 2) Then
                        allNums = allNums + 1
                        Exit Sub
                    End If
                Case Else
                    allNums = allNums + 1
            End Select
            Dim WzNums As Integer = 0
            ' RepTxt returns "full#initials", each a "|"-separated list whose element 0, before
            ' the first "|", is skipped because the loop below starts at 1.
            Dim qpjpjg As String = RepTxt(wzname)
            Dim qpjparr As Array = Split(qpjpjg, "#")
            qpgz = qpjparr(0)
            jpgz = qpjparr(1)
            pygzarr = Split(qpgz, "|")
            jpgzarr = Split(jpgz, "|")
            ' Example: full "|ab|cd" (UBound 2) and initials "|ac" (UBound 1) give 3 passes;
            ' passes 1 and 2 read pygzarr(1) and (2), and pass 3 reads jpgzarr(3 - 2), jpgzarr(1).
            arrsize = UBound(pygzarr) + UBound(jpgzarr)
            arrsxh = cni


            For iui As Integer = 1 To (arrsize)
                allNums = allNums + 1
                Dim wzlen As Integer = Len(wzname)
                Dim passStr As String = ","
                ' The title length is the same on every pass, so this filter passes or fails all
                ' candidates of one title together.
                If InStr(ChaPara1, passStr & wzlen) Then
                    Application.DoEvents()

                    If UBound(pygzarr) >= iui Then
                        Dim PinLen As Integer = Len(pygzarr(iui))
                        ' ChaPara5 has to start and end with commas, such as ",4,5,", for a length
                        ' of 4 to match ",4,".
                        If InStr(ChaPara5, "," & PinLen & ",") Then
                            ' Packed as "pinyin|1|title|id"; DoArrInGrid reads 1 as full pinyin
                            ' and 2 as initials.
                            Dim ThisResult As String = pygzarr(iui) & "|1|" & wzname & "|" & Tid
                            Dim DelArr As DelegateHandler
                            DelArr = AddressOf DoArrInGrid
                            ' Running DoArrInGrid on the UI thread keeps the grid row growth and
                            ' cni changes in one thread.
                            Me.Invoke(DelArr, ThisResult)
                            WzNums += 1
                        End If
                    Else
                        Dim PinLen As Integer = Len(jpgzarr(iui - UBound(pygzarr)))
                        If InStr(ChaPara5, "," & PinLen & ",") Then
                            Dim ThisResult As String = jpgzarr(iui - UBound(pygzarr)) & "|2|" & wzname & "|" & Tid
                            Dim DelArr As DelegateHandler
                            DelArr = AddressOf DoArrInGrid
                            Me.Invoke(DelArr, ThisResult)
                        End If
                    End If

                End If
            Next
            ' Both branches write MaxBdid back; a larger Tid first raises it, so the stored value
            ' only grows.
            If Tid > MaxBdid Then
                MaxBdid = Tid
                Dim cmds As String
                cmds = "update MaxBdId set getBDid=" & Tid & " where id=1"
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand(cmds, Conn)
                cmd.ExecuteNonQuery()
            Else
                Dim cmds As String
                cmds = "update MaxBdId set getBDid=" & MaxBdid & " where id=1"
                Dim cmd As OleDbCommand
                cmd = New OleDbCommand(cmds, Conn)
                cmd.ExecuteNonQuery()
            End If
        Else
            noui = noui + 1
            ' After 1000 misses in a row, each further miss steps myui back by 1000; mode 2 sets
            ' myui from MaxBdid and mode 3 picks at random, so this steps back only the counting
            ' mode.
            If noui > 1000 Then
                SyncLock ThCai
                    myui = myui - 1000
                End SyncLock
            End If
            If noui > 2000 Then
                noui = 0
            End If
        End If
    End Sub
    ''' <summary>
    ''' Looks up each of the first 100 characters in ziyin, joins the qpin and jpin results through
    ''' BdGet.chongzuPY (a character not found is joined as "|" plus itself), passes each character
    ''' through BdGet.replaceTS, and returns "full#initials".
    ''' </summary>
    Function RepTxt(ByVal str) As Object
        Dim pystr As String = ""
        Dim jpstr As String = ""
        For i As Integer = 1 To 100
            If Len(str) < i Then
                Exit For
            End If
            Dim onestr As String = Mid(str, i, 1)
            ' With this in place, a failed lookup for one character skips ahead rather than ending
            ' the call.
            On Error Resume Next
            Dim cmds As String
            cmds = "select qpin,jpin from ziyin where hanzi=?"
            Dim cmd As OleDbCommand
            cmd = New OleDbCommand(cmds, Conn)
            ' OleDb binds "?" parameters by position, so the name given here plays no part in
            ' matching.
            cmd.Parameters.AddWithValue("hanzi", onestr)
            Dim dr As OleDbDataReader
            dr = cmd.ExecuteReader
            If dr.Read Then
                pystr = BdGet.chongzuPY(pystr, dr(0))
                jpstr = BdGet.chongzuPY(jpstr, dr(1))
            Else
                pystr = BdGet.chongzuPY(pystr, "|" & onestr)
                jpstr = BdGet.chongzuPY(jpstr, "|" & onestr)
            End If
            dr.Close()
            dr = Nothing
        Next
        ' The For bound is read once, so the loop runs over the length the string had before any
        ' replacement changes it.
        For t1 As Integer = 1 To Len(pystr)
            On Error Resume Next

            Dim onestr As String = Mid(pystr, t1, 1)
            pystr = Replace(pystr, onestr, BdGet.replaceTS(onestr), 1, -1)
        Next
        For t2 As Integer = 1 To Len(jpstr)
            On Error Resume Next
            Dim onestr As String = Mid(jpstr, t2, 1)
            jpstr = Replace(jpstr, onestr, BdGet.replaceTS(onestr), 1, -1)
        Next
        Return pystr & "#" & jpstr
    End Function
    Private Sub DoArrInGrid(ByVal ThisResult As String)
        On Error Resume Next
        Application.DoEvents()

        Dim valuearr As Array = Split(ThisResult, "|")
        Dim vpgz As String = valuearr(0)
        ' The "1" or "2" written by getWebTxt converts to an Integer here.
        Dim vqpj As Integer = valuearr(1)
        Dim vword As String = valuearr(2)
        Dim idMoney As Integer = valuearr(3)
        ' Starts as "id#" and gains ",row" for each row added below, ready for the DoGridList
        ' queue.
        Dim Delstr As String = idMoney & "#"

        Dim qpjp As String
        If vqpj = 1 Then
            qpjp = "全拼"
        Else
            qpjp = "简拼"
        End If

        ' Normalises the shared suffix list in place: ".com,,.cn," becomes ",.com,,.cn," then
        ' ",.com,.cn," then ",.com,.cn", so Split gives "" at index 0 and two suffixes. A second
        ' call leaves it unchanged, since the added comma collapses.
        ChaPara6 = "," & ChaPara6
        While InStr(ChaPara6, ",,")
            ChaPara6 = Replace(ChaPara6, ",,", ",")
        End While
        If Strings.Right(ChaPara6, 1) = "," Then
            ChaPara6 = Strings.Left(ChaPara6, Len(ChaPara6) - 1)
        End If
        Dim ytzgz As Array = Split(ChaPara6, ",")
        Dim ytzsize As Integer = UBound(ytzgz)

        On Error Resume Next
        With Me.DataGridView2
            ' Adds ytzsize rows at the end; they are filled through cni - 1, which expects the
            ' grid row count to keep pace with cni.
            .Rows.Add(ytzsize)
            For dgi As Integer = 1 To ytzsize
                cni = cni + 1
                Dim xiabiao As Integer = cni - 1
                .Rows(xiabiao).Cells(1).Value = vword
                .Rows(xiabiao).Cells(2).Value = "等待查询"
                .Rows(xiabiao).Cells(0).Value = cni
                .Rows(xiabiao).Cells(3).Value = qpjp
                ' The candidate domain is the lowercased pinyin followed by one suffix.
                .Rows(xiabiao).Cells(4).Value = LCase(vpgz) & ytzgz(dgi)
                .Rows(xiabiao).Cells(5).Value = "等待查询"
                ' Column 11 keeps the entry id for the view-page click in
                ' DataGridView2_CellContentClick.
                .Rows(xiabiao).Cells(11).Value = idMoney


                Delstr = Delstr & "," & xiabiao
                SyncLock ThPv
                    ' One "|row,domain" work item per row for TsoDomain.
                    DoGridArr = DoGridArr & "|" & xiabiao & "," & LCase(vpgz) & ytzgz(dgi)
                End SyncLock
            Next
        End With
        SyncLock ThPv '取和放同一时刻只有一个线程
            ' A queued item for the same entry gains the new rows: "|12#,0" with Delstr "12#,1"
            ' becomes "|12#,1,0". Once ViewPV has taken it, the rows go in as a new item.
            If InStr(DoGridList, "|" & idMoney & "#") Then
                DoGridList = Replace(DoGridList, "|" & idMoney & "#", "|" & Delstr)
            Else
                DoGridList = DoGridList & "|" & Delstr
            End If
        End SyncLock
    End Sub

    Private Sub ViewPV()


        ' Under Mono On Error Resume Next swallows the abort of Button3, so these loops end on it.
        While (Thread.CurrentThread.ThreadState And ThreadState.AbortRequested) = 0
            ' Shared counter incremented without a lock.
            Thi = Thi + 1

            Application.DoEvents()
            Dim Tid As Integer
            Dim Tpv As String
            Dim Sid As String
            Dim PvAll As String
            ' Searching from position 3 finds the "|" that starts the next item, and the last item
            ' is taken whole. Example: "|12#,0,1|15#,2" gives keyJX "|12#,0,1|" and leaves "|15#,2".
            Dim findid As Integer, keyJX As String
            SyncLock ThPv
                findid = InStr(3, DoGridList, "|")
                If findid = 0 Then findid = Len(DoGridList)
                keyJX = Strings.Left(DoGridList, findid)
                DoGridList = Replace(DoGridList, keyJX, "|")
            End SyncLock
            ' Removing "|" and splitting on "#" gives the entry id at index 0 and the ",row,row"
            ' list at index 1.
            Dim DrNow As Array = Split(Replace(keyJX, "|", ""), "#")

            On Error Resume Next
            Tid = DrNow(0)
            Sid = DrNow(1)
            Application.DoEvents()

            ' The third comma field of the reply, lowercased and with "pv:" removed, is taken as
            ' the count: "a,b,PV:123" gives "123".
            Dim findUrl As String = "http://baike.baidu.com/api/lemmacnt/" & Tid & "?rec=1"

            Dim webGetter As New GetHtml
            Dim WzPV As String = webGetter.GetHTML(findUrl, "GB2312")
            Dim arrPv As Array = Split(WzPV, ",")
            arrPv(2) = LCase(arrPv(2))
            Dim Tpvs As Object = Replace(arrPv(2), "pv:", "")
            PvAll = Sid & "|" & Tpvs

            Dim DCeLL As DelegateHandler
            DCeLL = AddressOf GridPv
            ' Sends "rows|count" to GridPv on the UI thread.
            Me.Invoke(DCeLL, PvAll)

            Threading.Thread.Sleep(100)
        End While

    End Sub
    ''' <summary>
    ''' Writes the count into column 2 of each listed row and puts the link text into column 10; the
    ''' blank part before the first comma is skipped.
    ''' </summary>
    Private Sub GridPv(ByVal Tresult As String)
        Dim DpV As Array = Split(Tresult, "|")
        Dim DSid As String = DpV(0)
        Dim DTpv As String = DpV(1)
        Dim Arri As Array = Split(DSid, ",")

        For s As Integer = 0 To UBound(Arri)
            If Trim(Arri(s)) <> "" Then
                Dim Ssrow As Integer = CInt(Arri(s))
                Application.DoEvents()
                Me.DataGridView2.Rows(Ssrow).Cells(2).Value = DTpv
                Me.DataGridView2.Rows(Ssrow).Cells(10).Value = "查看网页"
            End If
        Next
    End Sub
    ''' <summary>
    ''' Takes one "|row,domain" item, marks the row in progress through GridViewCmd1, looks the
    ''' domain up through DoMainIsReg, formats the dates and writes the result through GridViewCmd2.
    ''' </summary>
    Private Sub TsoDomain()
        On Error Resume Next
        While (Thread.CurrentThread.ThreadState And ThreadState.AbortRequested) = 0
            Application.DoEvents()
            Dim PlusPrice As Integer
            ' Searching from position 3 finds the next item's "|", and keyJX is the first item
            ' without it, or the last item. Example: "|0,abc.x|1,def.x" gives "|0,abc.x".
            Dim findid As Integer, keyJX As String
            SyncLock ThPv
                findid = InStr(3, DoGridArr, "|")
                ' The +1 here and the -1 below make keyJX the whole string when no further "|"
                ' follows, and otherwise stop it just before the next item's "|".
                If findid = 0 Then findid = Len(DoGridArr) + 1
                keyJX = Strings.Left(DoGridArr, findid - 1)
                DoGridArr = Replace(DoGridArr, keyJX, "")
            End SyncLock
            Dim DrNow As Array = Split(keyJX, ",")
            Dim elIdxs As String
            Dim ThisDomain As String = ""
            ' Strips the "|" from the row index: "|3" gives 3, held as a string for the Invoke
            ' calls.
            elIdxs = CDbl(Replace(DrNow(0), "|", ""))
            ThisDomain = Trim(DrNow(1))
            ' On an empty queue DrNow has one element, reading DrNow(1) fails and is skipped, so
            ' ThisDomain keeps the "" set above and the thread waits.
            If ThisDomain = "" Then
                Threading.Thread.Sleep(100)
                Continue While
            End If
            Dim DelArr As DelegateHandler
            DelArr = AddressOf GridViewCmd1
            Me.Invoke(DelArr, elIdxs)
            Dim DNtmd As New domain
            ' "no" means unregistered and "" a failed lookup. Any other result is "updated|registered|expiry", where
            ' UPERR, CRERR or EXERR marks a field that could not be read.
            Dim didgz As String = DNtmd.DoMainIsReg(ThisDomain)
            Dim rZt As String = "no"
            Dim RTime As String = "未知"
            Dim UpdP As String = "未知"
            Dim ExpT As String = "未知"
            If didgz = "no" Then
                rZt = "未被注册"
            ElseIf didgz = "" Then
                '查询失败，不算已注册
                rZt = "获取失败"
            Else
                rZt = "已被注册"
                Dim moTh As Array = Split(didgz, "|")
                ' Fewer than three fields leave all three dates at the unknown text.
                If UBound(moTh) >= 2 Then
                    RTime = moTh(1)
                    If RTime <> "CRERR" Then
                        ' Each readable date is reformatted as year, month and day with Chinese
                        ' markers.
                        Dim DateT As Date = CDate(RTime)
                        RTime = Format(DateT, "yyyy年MM月dd日")
                    Else
                        RTime = "获取失败"
                    End If
                    UpdP = moTh(0)
                    If UpdP <> "UPERR" Then
                        Dim DateT As Date = CDate(UpdP)
                        UpdP = Format(DateT, "yyyy年MM月dd日")
                    Else
                        UpdP = "获取失败"
                    End If
                    ExpT = moTh(2)
                    If ExpT <> "EXERR" Then
                        Dim DateT As Date = CDate(ExpT)
                        ExpT = Format(DateT, "yyyy年MM月dd日")
                    Else
                        ExpT = "获取失败"
                    End If
                Else
                    RTime = "未知"
                    UpdP = "未知"
                    ExpT = "未知"
                End If
            End If
            ' Packed as "row|status|created|updated|expiry|domain"; GridViewCmd2 writes fields 1
            ' to 4 into columns 6 to 9.
            Dim DoneAll As String = elIdxs & "|" & rZt & "|" & RTime & "|" & UpdP & "|" & ExpT & "|" & ThisDomain
            Dim DelArr2 As DelegateHandler
            DelArr2 = AddressOf GridViewCmd2
            Me.Invoke(DelArr2, DoneAll)
            Threading.Thread.Sleep(100)

        End While
    End Sub
    ''' <summary>
    ''' The row index string converts to a number for the Rows lookup.
    ''' </summary>
    Private Sub GridViewCmd1(ByVal Para As String)
        Me.DataGridView2.Rows(Para).Cells(5).Value = "正在查询"
    End Sub
    Private Sub GridViewCmd2(ByVal Dnall As String)
        Dim idnall As Array = Split(Dnall, "|")
        Dim rdwz As Double = idnall(0)
        Dim rZt As String = idnall(1)
        Dim TdY As String = idnall(2)
        Dim UpY As String = idnall(3)
        Dim ExY As String = idnall(4)
        Dim LT As String = idnall(5)
        Me.DataGridView2.Rows(rdwz).Cells(6).Value = rZt
        If rZt = "未被注册" Then
            ' Blue marks the rows whose status text DataGridView2_CellContentClick opens the
            ' registration box for.
            Me.DataGridView2.Rows(rdwz).Cells(6).Style.ForeColor = Color.Blue
        End If
        Me.DataGridView2.Rows(rdwz).Cells(7).Value = TdY
        Me.DataGridView2.Rows(rdwz).Cells(8).Value = UpY
        Me.DataGridView2.Rows(rdwz).Cells(9).Value = ExY
    End Sub
    ''' <summary>
    ''' Sets columns 5 to 9 of a row to the unknown text, adding a row first when the index reaches
    ''' Rows.Count.
    ''' </summary>
    Private Sub GridViewCmd3(ByVal Dnall As String)
        On Error Resume Next
        Dim idnall As Array = Split(Dnall, "|")
        Dim rdwz As Double = idnall(0)
        Dim rZt As String = idnall(1)

        If rdwz >= Me.DataGridView2.Rows.Count Then
            Me.DataGridView2.Rows.Add()
        End If
        Me.DataGridView2.Rows(rdwz).Cells(5).Value = "未知"
        Me.DataGridView2.Rows(rdwz).Cells(6).Value = "未知"
        Me.DataGridView2.Rows(rdwz).Cells(7).Value = "未知"
        Me.DataGridView2.Rows(rdwz).Cells(8).Value = "未知"
        Me.DataGridView2.Rows(rdwz).Cells(9).Value = "未知"
    End Sub

    Private Sub NoRegDoBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles NoRegDoBox1.MouseDown
        ' A press in the top-right 32 by 32 corner hides the box; a press anywhere else drags it.
        If e.X < NoRegDoBox1.Width - 32 Or e.Y > 32 Then
            DoDragC(Me.NoRegDoBox1)
        Else
            NoRegDoBox1._Vistable = False
        End If
    End Sub
    Private Sub DataGridView2_CellContentClick(ByVal sender As Object, ByVal e As DataGridViewCellEventArgs) Handles DataGridView2.CellContentClick
        On Error Resume Next
        ' Acts on the first selected cell, not on the cell passed in e.
        Dim findValue As String = Me.DataGridView2.SelectedCells(0).Value.ToString
        If findValue = "未被注册" Then
            Dim dgvrow As Double = Me.DataGridView2.SelectedCells(0).RowIndex
            Dim mydomain As String = Me.DataGridView2.Rows(dgvrow).Cells(4).Value.ToString
            nowprice = 0
            xuuprice = 0
            ' Removes the first label and its dot, so "abc.com.cn" gives "com.cn" to look up in
            ' CpList.
            Dim Ttz = Replace(mydomain, Strings.Left(mydomain, InStr(mydomain, ".")), "")
            ' A matching suffix at i takes the next two items as prices; both fields are Integers,
            ' so "5500" / 100 gives 55 and a later match overwrites an earlier one.
            For i As Integer = 1 To UBound(CpList)
                If CpList(i) = Ttz Then
                    nowprice = CpList(i + 1) / 100
                    xuuprice = CpList(i + 2) / 100
                End If
            Next

            Dim Checkdomain As String = mydomain

            ' No match leaves 0 and shows the first message; a price from 1 to 30 shows the
            ' second; only above 30 is the box filled and shown.
            If nowprice <= 0 Then
                MsgBox("该域名不再本软件可注册范围内，请返回")
                Exit Sub
            End If
            If nowprice > 30 Then
                NoRegDoBox1._DomainInfo = "注册" & Checkdomain & "，单价：" & nowprice & "元"
                NoRegDoBox1._DomainPrice = "总价：" & nowprice & "元"
                NoRegDoBox1._NewPrice = nowprice
                NoRegDoBox1._RePrice = xuuprice
                NoRegDoBox1._ThisDomain = Checkdomain
            Else
                MsgBox("该域名不在本站可注册域名范围内")
                Exit Sub
            End If
            NoRegDoBox1._Vistable = True
        End If
        If findValue = "查看网页" Then
            Dim dgvrow As Double = Me.DataGridView2.SelectedCells(0).RowIndex
            Dim bdId = Me.DataGridView2.Rows(dgvrow).Cells(11).Value.ToString
            ' The id comes from column 11, set in DoArrInGrid, and Process.Start opens the page in
            ' the default browser.
            Dim webUrl As String = "http://baike.baidu.com/view/" & bdId & ".htm"
            System.Diagnostics.Process.Start(webUrl)
        End If


    End Sub

    Private Sub DataGridView2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGridView2.Click
        Dim WW As Double = Me.DataGridView2.CurrentRow.Index
    End Sub
    Private Sub LabelTxt(ByVal str As String)
        Me.Label1.Text = str
    End Sub
    ''' <summary>
    ''' Creates the file with one empty line when it is missing, then hands the value to
    ''' Module1.writetext with mode 2.
    ''' </summary>
    Private Sub RemDolist(ByVal TxtPath As String, ByVal TxtValue As String)
        If blnFileExist(TxtPath) = False Then
            Dim write1 As New StreamWriter(TxtPath)
            write1.WriteLine("")
            write1.Close()
        End If
        Module1.writetext(TxtPath, 2, TxtValue)
    End Sub
    ''' <summary>
    ''' Drops the last path part and checks that folder: "C:\a\b.txt" checks "C:\a\".
    ''' </summary>
    Private Function blnDirExist(ByVal strPath As String) As Boolean
        Dim varray() As String = strPath.Split("\")
        strPath = String.Empty
        For i = 0 To varray.Length - 2
            strPath = strPath & varray(i) & "\"
        Next
        blnDirExist = System.IO.Directory.Exists(strPath)
    End Function
    Private Function blnFileExist(ByVal strFile As String) As Boolean
        blnFileExist = System.IO.File.Exists(strFile)
    End Function

    ''' <summary>
    ''' The workers stop with the window.
    ''' </summary>
    Private Sub baidu_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        Button3_Click(sender, e)
    End Sub
    ''' <summary>
    ''' Aborts every slot in each array; On Error Resume Next skips slots that are still Nothing
    ''' before the first start.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        On Error Resume Next
        For i = 0 To 3
            ThCai(i).Abort()
        Next
        For iThPv = 0 To 5
            ThPv(iThPv).Abort()
        Next
        For iDao = 0 To 9
            ThDo(iDao).Abort()
        Next
    End Sub
End Class
