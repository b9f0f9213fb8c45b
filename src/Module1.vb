''' <summary>
''' Shared helpers: Win32 hit-test codes, with SendMessage and ReleaseCapture, that let borderless
''' windows be dragged and resized; account globals that go into portal request URLs; time stamps; a
''' file writer; an MD5 hex digest; and a lookup from service result codes to messages.
''' FormSet.myFormSet dresses a form with a MyFormBg background, a SysIco and three MyButton title
''' buttons. Unless the form's name is found in its list, it also adds a myVscrollX and a
''' BotWebbrowser status strip. It then resizes the form to 1000×600, so the anchors move and
''' stretch everything it placed. Module2's Main copies one file into another in 2048-byte chunks,
''' reopening the destination to append each chunk.
''' </summary>
Module Module1
    ''' <summary>
    ''' These are the Win32 hit-test codes taken as wParam of WM_NCLBUTTONDOWN; sending one makes
    ''' Windows resize the window from that edge or corner, as MyFormBg does.
    ''' </summary>
    Public Const HTLEFT = 10
    Public Const HTRIGHT = 11
    Public Const HTTOP = 12
    Public Const HTBOTTOM = 15
    Public Const HTBOTTOMRIGHT = 17
    Public Const HTBOTTOMLEFT = 16
    Public Const HTTOPLEFT = 13
    Public Const HTTOPRIGHT = 14
    '窗体移动
    Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Long
    Public WM_NCLBUTTONDOWN = &HA1
    Declare Sub ReleaseCapture Lib "User32" ()

    Public Sub DoDrag(ByVal TheForm As Form)
        If TheForm.WindowState <> FormWindowState.Maximized Then
            ReleaseCapture() '释放捕捉  
            ' ReleaseCapture first frees the mouse from the clicked control. wParam 2 is the
            ' caption hit-test code, so Windows treats the press as on a title bar and moves the
            ' form with the mouse. A maximised form is left in place.
            SendMessage(TheForm.Handle, WM_NCLBUTTONDOWN, 2, 0) '发送鼠标左键按下的消息.  
        End If
    End Sub

    Public Sub DoDragC(ByVal TheContrl As Control)
        ReleaseCapture()
        ' Same message as DoDrag but sent to any control's handle, with no check of window state.
        SendMessage(TheContrl.Handle, WM_NCLBUTTONDOWN, 2, 0) '发送鼠标左键按下的消息.
    End Sub
    '全局变量，请输入你的账户密码
    Public SoftBuy As Boolean = False
    ''' <summary>
    ''' Account name and password for every portal request; the password is only ever sent as its
    ''' MD5X digest. Both are "00" by default.
    ''' </summary>
    Public CUSER As String = "00"
    Public CPASS As String = "00"
    Public CPRICE As String = "00"
    Public NowBtnId As Integer = 0

    '‘生成时分秒
    Public Function TIMEOD()
        ' Zero-padded hours, minutes and seconds: 9:05:07 gives "090507".
        Return Right("00" & Hour(Now), 2) & Right("00" & Minute(Now), 2) & Right("00" & Second(Now), 2)
    End Function
    '生成代表文件名
    Public Function TIMEFILE()
        ' Eighteen digits, down to ten-thousandths of a second, then ".txt", so names made in the
        ' same second still differ.
        Return Format(Now, "yyyyMMddHHmmssffff") & ".txt"
    End Function

    '切换窗体
    Public Sub ShowHideForm(ByVal Form1 As Form, ByVal Form2 As Form)
        Form2.Show()
        Form2.StartPosition = FormStartPosition.CenterScreen
        Form1.Hide()
    End Sub

    '保存文件
    Public Function writetext(ByVal path As String, ByVal opi As Integer, ByVal msg As String) As String
        Dim tpOpi As IO.FileMode
        If path = "" Then Return "Fail"
        ' 1 appends. 3 opens an existing file and writes from its start over the old bytes, and a
        ' missing file ends in "Fail". 2 and any other value create or truncate the file.
        Select Case opi
            Case 1
                tpOpi = IO.FileMode.Append
            Case 2
                tpOpi = IO.FileMode.Create
            Case 3
                tpOpi = IO.FileMode.Open
            Case Else
                tpOpi = IO.FileMode.Create
        End Select
        Try
            Dim tp1 As IO.FileStream = New IO.FileStream(path, tpOpi)
            Dim tp2 As IO.StreamWriter = New IO.StreamWriter(tp1)
            ' WriteLine adds a line break after msg; StreamWriter writes UTF-8.
            tp2.WriteLine(msg)
            tp2.Close()
            tp2 = Nothing
            tp1.Close()
            tp1 = Nothing
            Return "OK"
        Catch ex As Exception
            Return "Fail"
        End Try
        tpOpi = Nothing
    End Function
    '加密密码
    Public Function MD5X(ByVal StrSource As String, ByVal Code As Int16) As String

        Dim byData() As Byte
        Dim result() As Byte

        Dim md5 As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()

        ' Encoding.Default is the machine's ANSI code page, so non-ASCII text can hash differently
        ' on systems with another code page. The 16-byte hash becomes 32 lowercase hex characters.
        byData = System.Text.Encoding.Default.GetBytes(StrSource)
        result = md5.ComputeHash(byData)

        Dim md5Str As System.Text.StringBuilder = New System.Text.StringBuilder()

        Dim i As Integer
        For i = 0 To result.Length - 1
            md5Str.Append(result(i).ToString("x2"))
        Next

        Return md5Str.ToString()
    End Function


    Public Function ErrInfo(ByVal ErrId)
        Dim tmpInfo
        ' Codes not listed, including 0 that Val gives for a non-numeric reply, fall to the
        ' unknown-error message; 1000 is the only success text.
        Select Case ErrId
            Case 841101
                tmpInfo = "用户余额不足"
            Case 841102
                tmpInfo = "检测登录失败"
            Case 841103
                tmpInfo = "域名格式错误"
            Case 841104
                tmpInfo = "域名输入为空"
            Case 841105
                tmpInfo = "域名不在可注册范围之内"
            Case 841106
                tmpInfo = "用户名错误"
            Case 841107
                tmpInfo = "密码错误"
            Case 841108
                tmpInfo = "域名输入为空"
            Case 841109
                tmpInfo = "注册年限为空"
            Case 841110
                tmpInfo = "获取用户登录状态失败"
            Case 841111
                tmpInfo = "用户账号不存在"
            Case 841201
                tmpInfo = "账户余额不足"
            Case 841202
                tmpInfo = "注册单位中文名为空"
            Case 841203
                tmpInfo = "注册单位英文名为空"
            Case 841204
                tmpInfo = "注册人中文名为空"
            Case 841205
                tmpInfo = "注册人英文名为空"
            Case 841206
                tmpInfo = "注册人所在省份中文为空"
            Case 841207
                tmpInfo = "注册人所在省份英文为空"
            Case 841208
                tmpInfo = "注册人所在城市中文为空"
            Case 841209
                tmpInfo = "注册人所在城市英文为空"
            Case 841210
                tmpInfo = "注册人中文地址为空"
            Case 841211
                tmpInfo = "注册人英文地址为空"
            Case 841212
                tmpInfo = "注册人邮政编码为空"
            Case 841213
                tmpInfo = "注册人电话号码为空"
            Case 841214
                tmpInfo = "注册人传真号码为空"
            Case 841215
                tmpInfo = "注册人电子邮箱为空"
            Case 841216
                tmpInfo = "无法获取该域名后缀价格"
            Case 1000
                tmpInfo = "操作成功,请在域名管理里查看管理你的产品"
            Case 2000
                tmpInfo = "IHOST开设主机失败"
            Case 2001
                tmpInfo = "代理商用户名不存在"
            Case 2002
                tmpInfo = "MD5指纹检验出错，代理用户名和密码不对，修改AgentClient/pubinfo.asp"
            Case 2003
                tmpInfo = "代理商账号余额不足"
            Case 2004
                tmpInfo = "ftp用户名重复"
            Case 2005
                tmpInfo = "域名绑定重复"
            Case 2006
                tmpInfo = "有参数值为空或参数值类型不正确"
            Case 2007
                tmpInfo = "产品类型productid不正确"
            Case 2008
                tmpInfo = "扣代理商的款失败"
            Case 2009
                tmpInfo = "Ftp名不存在或该ftp不在该代理商名下"
            Case 2010
                tmpInfo = "IHOST启动或停止空间失败"
            Case 2011
                tmpInfo = "IHOST修改ftp密码失败"
            Case 2012
                tmpInfo = "IHOST添加域名绑定失败"
            Case 2013
                tmpInfo = "IHOST删除域名绑定失败"
            Case 2014
                tmpInfo = "IHOST添加默认首页失败"
            Case 2015
                tmpInfo = "IHOST删除默认首页失败"
            Case 2016
                tmpInfo = "空间已过期，请先续费"
            Case 2017
                tmpInfo = "IHOST空间升级失败"
            Case 2018
                tmpInfo = "空间没有升级"
            Case 2019
                tmpInfo = "IHOST删除空间失败"
            Case 2020
                tmpInfo = "该主机已经申请过免费邮局了"
            Case 2021
                tmpInfo = "在数据库中设置该邮局失败"
            Case 2022
                tmpInfo = "Mssql／Mysql数据库名重复"
            Case 2023
                tmpInfo = "IHOST开通Mssql数据库失败"
            Case 2024
                tmpInfo = "IHOST开通Mysql数据库失败"
            Case 2025
                tmpInfo = "IHOST开通诚信邮局数据库失败"
            Case 2026
                tmpInfo = "邮局已存在"
            Case Else
                tmpInfo = "出现未知错误，请联系网站管理员"
        End Select
        Return tmpInfo

    End Function
    '自定義窗體
    Public Class FormSet

        Public Sub myFormSet(ByVal Form As Form)
            Form.FormBorderStyle = Windows.Forms.FormBorderStyle.None
            Form.StartPosition = FormStartPosition.CenterScreen '定位屏幕中心
            ' InStr does a substring search, so any name contained in ",RegUser,TempForm" counts
            ' as listed. An empty Form.Name gives 1 and counts too.
            Dim ListForm As String = ",RegUser,TempForm"
            Dim FindForm As String = Form.Name
            Dim rowslist As Integer = 0

            Dim myBg As New MyFormBg
            ' Controls added later sit behind myBg in the z-order, which is why the buttons,
            ' scroll bar and status strip call BringToFront.
            Form.Controls.Add(myBg)
            Dim SysTitle As New SysIco
            Form.Controls.Add(SysTitle)
            '性质设置
            Form.Icon = My.Resources.ico45

            With SysTitle
                ._GetForm = Form
                ._InSys = False
            End With
            '--背景定义----
            With myBg
                .Top = 0
                .Left = 0
                .Width = Form.Width
                .Height = Form.Height
                .Anchor = (((AnchorStyles.Top Or AnchorStyles.Bottom) Or AnchorStyles.Left) Or AnchorStyles.Right)
                ._NowShowForm = Form
            End With
            '--按钮定义
            Dim minBtn As New MyButton
            Dim maxBtn As New MyButton
            Dim clBtn As New MyButton
            Form.Controls.Add(clBtn)
            With clBtn
                .Top = 0
                ' Buttons are placed from the form's current right edge: with width 800 the close
                ' button is at 747, maximise at 718 and minimise at 688. The Top|Right anchor
                ' keeps them there after the final resize.
                .Left = Form.Width - 53
                .Normal_Pic = My.Resources.clon
                .Hover_Pic = My.Resources.cloh
                .MouseDown_Pic = My.Resources.clod

                ' On TempForm the close button only closes that form (id 3); on every other form
                ' it ends the program (id 2).
                If Form.Name <> "TempForm" Then
                    ._ButtonId = 2
                Else
                    ._ButtonId = 3
                End If
                ._NowShowForm = Form
                .Anchor = (((AnchorStyles.Top) Or AnchorStyles.Right))
                .BringToFront()
            End With
            '最大化按钮
            Form.Controls.Add(maxBtn)
            With maxBtn
                .Top = 0
                .Left = Form.Width - 53 - 29
                .Normal_Pic = My.Resources.maxn
                .Hover_Pic = My.Resources.maxh
                .MouseDown_Pic = My.Resources.maxd
                ._ButtonId = 1
                ._NowShowForm = Form
                .Anchor = (((AnchorStyles.Top) Or AnchorStyles.Right))
                .BringToFront()
            End With

            Form.Controls.Add(minBtn)
            With minBtn
                .Top = 0
                .Left = Form.Width - 53 - 29 - 30
                .Normal_Pic = My.Resources.minn
                .Hover_Pic = My.Resources.minh
                .MouseDown_Pic = My.Resources.mind
                ._ButtonId = 0
                ._NowShowForm = Form
                .LinkControl = SysTitle
                .Anchor = (((AnchorStyles.Top) Or AnchorStyles.Right))
                .BringToFront()
            End With

            rowslist = InStr(ListForm, FindForm)

            If rowslist <= 0 Then '用户界面
                Dim myVscrollX As New myVscrollX
                Form.Controls.Add(myVscrollX)

                With myVscrollX
                    .Top = 53
                    .Left = 11
                    ' Height - 88 makes the bar end at Height - 35, exactly where the status strip
                    ' begins, since 53 + (Height - 88) = Height - 35.
                    .Height = Form.Height - 64 - 24
                    .Visible = True

                    .BringToFront()
                    .Anchor = (((AnchorStyles.Top Or AnchorStyles.Bottom) Or AnchorStyles.Left))
                End With
                myVscrollX._NowShowForm = Form


                '界面底部显示状态信息
                Dim StatusUrl As String = "http://portal.example/cilent120501/bootom.asp?userid=" & CUSER & "&password=" & MD5X(CPASS, 32) & "&act=" & TIMEOD()
                ' Setting _GetUrl navigates at once, so the strip loads its page while the form is
                ' still being built.
                Dim myStatusBar As New BotWebbrowser
                Form.Controls.Add(myStatusBar)
                With myStatusBar
                    ._GetUrl = StatusUrl
                    ' Top Height - 35 and height 24 end the strip at Height - 11. Left 11 and
                    ' width Width - 22 match the body rectangle MyFormBg paints.
                    .Top = Form.Height - 35
                    .Height = 24
                    .Left = 11
                    .Width = Form.Width - 22

                    .Anchor = (((AnchorStyles.Bottom Or AnchorStyles.Left) Or AnchorStyles.Right))
                    .BringToFront()
                End With

            End If
            ' The size is set last, after everything was laid out against the old size; the
            ' anchors then stretch the background, scroll bar and strip and keep the buttons at
            ' the right.
            Form.Width = 1000
            Form.Height = 600
            Form.BackColor = Color.FromArgb(116, 154, 191)

        End Sub
    End Class
End Module

Module Module2
    Sub Main()
        FStream.DealBigFile("d:\Visual Studio Projects.rar")

    End Sub

    Public Class FStream

        Private Const SIZE As Integer = 2048

        Public Shared Sub DealBigFile(ByVal fileName As String)
            Using fs As New System.IO.FileStream(fileName, IO.FileMode.Open, IO.FileAccess.Read)
                Dim total As Integer = 0
                Dim count As Integer = 0
                Do
                    Dim buffer(SIZE - 1) As Byte
                    count = fs.Read(buffer, 0, SIZE)

                    total += count
                    Console.Write("ff")
                    ' Only the bytes read are written from the last short chunk. A 5000-byte file
                    ' reads 2048, 2048 and 904 and stops, because the loop runs only while a full
                    ' chunk came back. A size that is an exact multiple of 2048 ends with an empty
                    ' write.
                    If count < SIZE Then ReDim Preserve buffer(count - 1)
                    WriteFile("c:\a.rar", buffer)

                Loop While count = SIZE
                fs.Close()
                fs.Dispose()
            End Using
        End Sub

        Public Shared Sub WriteFile(ByVal fileName As String, ByVal array() As Byte)
            Using fs As New System.IO.FileStream(fileName, IO.FileMode.OpenOrCreate, IO.FileAccess.Write)
                ' Move the file pointer to the end of the file
                fs.Seek(fs.Length, IO.SeekOrigin.Begin)
                fs.Write(array, 0, array.Length)       ' Write data 
                fs.Flush()
                fs.Close()
                fs.Dispose()

            End Using
        End Sub

    End Class
End Module
