''' <summary>
''' Logs a user in against a remote page and then switches to the command form, keeping the agent
''' name and, if chosen, the password in local text files. On load the form reads the agent name
''' from SeriesNumber.txt, creating it with a default if absent, and reads any saved password. It
''' fills both input boxes, creates the result folders, and starts a background thread that compares
''' the server's version number with the built-in one. The login click picks full, unpaid or failed
''' login from the start of the response. On success it stores the credentials in shared variables
''' and calls RemPass, which rewrites the password file to match the checkbox.
''' </summary>
Public Class Login
    Private SelectReLog As Boolean = True
    ''' <summary>
    ''' Kept beside the executable; it is read on load and written with the user id after each
    ''' successful login.
    ''' </summary>
    Private SuperFile As String = Application.StartupPath & "\SeriesNumber.txt"
    Private UnionUser As String = "sampleagent"
    Dim PassPath As String
    ''' <summary>
    ''' Compared numerically with the first field of the server's update page; a larger server value
    ''' opens the update form.
    ''' </summary>
    Private Const SoftBios As Double = 12072701
    ''' <summary>
    ''' Runs GetServerBios and is started as the last step of Login_Load.
    ''' </summary>
    Private UpdataTh As System.Threading.Thread

    Private Sub CloseBtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseBtn.Click
        End
    End Sub
    Private Sub Login_MouseMove(ByVal sender As Object, ByVal e As MouseEventArgs) Handles MyBase.MouseMove
        If e.Button = MouseButtons.Left Then
            ' Dragging only starts inside the top 50 pixels, so presses elsewhere on the form
            ' leave the window in place.
            If e.Y < 50 Then DoDrag(Me)
        End If
    End Sub

    Private Sub MyBtnList3_Load(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub MyBtnList1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList1.Click
        Dim HTMLcontent As String = ""
        Dim UserGetPassUrl As String
        Dim strUser As String = USERID._ThisTxt
        Dim strPass As String = PASSWORD._ThisTxt
        Dim gefw As GetHtml
        ' UnionUser is blank if SeriesNumber.txt held only whitespace, so the default is restored
        ' before it is sent.
        If Trim(UnionUser) = "" Then UnionUser = "sampleagent"
        ' Lets pending UI messages run before the blocking request.
        Application.DoEvents()
        ' The user id, password and agent name are joined into the query string as typed, without
        ' escaping.
        UserGetPassUrl = "http://vendor.example/softcilent/userlogint.asp?action=login&userid=" & strUser & "&password=" & strPass & "&supuser=" & UnionUser & "&softid=1&at=" & TIMEOD()
        gefw = New GetHtml
        HTMLcontent = gefw.GetHTML(UserGetPassUrl, "GB2312")
        ' A reply such as "loginok12" logs in fully, and removing the marker leaves "12" in
        ' CPRICE.
        If Strings.Left(HTMLcontent, 7) = "loginok" Then
            CUSER = strUser
            CPASS = strPass
            CPRICE = Replace(HTMLcontent, "loginok", "")
            ShowHideForm(Me, CmdList)
            Dim buw As String = writetext(SuperFile, 2, CUSER)
            SoftBuy = True
            RemPass()
        ElseIf InStr(HTMLcontent, "nomoney") <> 0 Then
            Dim HTMLSIs As Object, PASSEC As Object, readu As Object
            HTMLSIs = Split(HTMLcontent, "|")
            CUSER = strUser
            CPASS = strPass
            readu = Replace(HTMLSIs(0), "nomoney", "")
            readu = Replace(readu, "\N", vbNewLine)
            If MsgBox(readu, vbOKCancel) = MsgBoxResult.Ok Then
                PASSEC = "http://vendor.example/SupportSoft.asp?pagecode=" & CUSER & "@" & CPASS
                Process.Start(CStr(PASSEC))
            End If
            ' Only "loginok" is removed, so CPRICE here keeps the rest of the reply, and login
            ' continues with SoftBuy False.
            CPRICE = Replace(HTMLcontent, "loginok", "")
            ShowHideForm(Me, CmdList)
            Dim buw As String = writetext(SuperFile, 2, CUSER)
            SoftBuy = False
            RemPass()
        ElseIf Strings.Left(HTMLcontent, 6) = "NOHTML" Or Len(HTMLcontent) < 50 Then
            MsgBox(HTMLcontent)
        End If
    End Sub

    Private Sub MyBtnList2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBtnList2.Click
        ShowHideForm(Me, RegUser)
    End Sub

    Private Sub Login_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' A failing step does not stop later ones, so the folders and the update thread are still
        ' set up.
        On Error Resume Next
        With MyFormBg1
            .Top = 0
            .Left = 0
            .Width = Me.Width - FormBorderStyle
            .Height = Me.Height - FormBorderStyle
        End With
        With CloseBtn
            .Top = 0
            .Left = Me.Width - .Width - 10
        End With
        With Panel1
            .Width = Me.Width - 22

        End With
        Me.MaximizedBounds = Screen.PrimaryScreen.WorkingArea
        PictureBox4.Image = ImageList1.Images(1)
        ' A stored name has its CR and LF removed so that a trailing newline is not sent as part
        ' of the agent name.
        If blnFileExist(SuperFile) = False Then
            Dim SuperW As New System.IO.StreamWriter(SuperFile)
            SuperW.WriteLine("sampleagent")
            SuperW.Close()
        Else
            UnionUser = System.IO.File.ReadAllText(SuperFile)
            UnionUser = Replace(Replace(UnionUser, Chr(13), ""), Chr(10), "")
        End If
        UnionUser = Trim(UnionUser)
        If UnionUser <> "" Then
            USERID._ThisTxt = UnionUser
            USERID.MyBoxName.Visible = True
        End If
        Dim OutPass
        OutPass = GetPass()
        If OutPass <> "" Then
            PASSWORD._ThisTxt = OutPass
            PASSWORD.MyBoxName.Visible = True
        End If
        Me.Text = "超级站用户登录"
        ' BuildFolder creates each folder only when the startup folder exists.
        BuildFolder(Application.StartupPath & "\每日下载待删除域名")
        BuildFolder(Application.StartupPath & "\规则查询未注册域名")
        BuildFolder(Application.StartupPath & "\输入查询未注册域名")
        BuildFolder(Application.StartupPath & "\过期捡漏未注册域名")
        BuildFolder(Application.StartupPath & "\域名抢注日志记录")
        BuildFolder(Application.StartupPath & "\单条域名查询结果")
        BuildFolder(Application.StartupPath & "\拼音域名查询结果")
        BuildFolder(Application.StartupPath & "\英语域名查询结果")
        BuildFolder(Application.StartupPath & "\词条域名查询结果")
        UpdataTh = New Threading.Thread(AddressOf GetServerBios)
        UpdataTh.Start()
    End Sub
    ''' <summary>
    ''' Tests the parent directory by dropping the last segment: "C:\App\Logs" checks "C:\App\".
    ''' </summary>
    Private Function blnDirExist(ByVal strPath As String) As Boolean
        Dim strs() As String = strPath.Split("\")
        Dim p As Integer

        strPath = String.Empty
        For p = 0 To strs.Length - 2
            strPath = strPath & strs(p) & "\"
        Next

        blnDirExist = IO.Directory.Exists(strPath)
    End Function

    Private Sub BuildFolder(ByVal strPath As String)
        If blnDirExist(strPath) Then
            IO.Directory.CreateDirectory(strPath)
        End If
    End Sub

    Private Function blnFileExist(ByVal strFile As String) As Boolean
        blnFileExist = IO.File.Exists(strFile)
    End Function

    Private Sub MyCheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyCheckBox1.Click

    End Sub

    Private Sub USERID_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles USERID.KeyDown

    End Sub

    ''' <summary>
    ''' The file is created with an empty line if absent; a Checks value of 1 stores CPASS, and any
    ''' other value blanks it, so unchecking forgets the password at the next successful login.
    ''' </summary>
    Private Sub RemPass()
        On Error Resume Next
        Dim stati As Integer = MyCheckBox1.Checks
        PassPath = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        PassPath = PassPath & "\CJZPASS.TXT"
        Dim PAssFileList As System.IO.StreamWriter
        If blnFileExist(PassPath) = False Then
            PAssFileList = New System.IO.StreamWriter(PassPath)
            PAssFileList.WriteLine("")
            PAssFileList.Close()
        End If
        If stati = 1 Then
            writetext(PassPath, 2, CPASS)
        Else
            writetext(PassPath, 2, "")
        End If
    End Sub
    ''' <summary>
    ''' Returns the saved password with CR and LF removed and trimmed, or "" if any step throws; it
    ''' creates an empty file if none exists.
    ''' </summary>
    Private Function GetPass()
        Dim Stati As Integer = MyCheckBox1.Checks
        Try
            PassPath = System.Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
            PassPath = PassPath & "\CJZPASS.TXT"
            Dim PAssFileList As System.IO.StreamWriter
            If blnFileExist(PassPath) = False Then
                PAssFileList = New System.IO.StreamWriter(PassPath)
                PAssFileList.WriteLine("")
                PAssFileList.Close()
            End If
            GetPass = System.IO.File.ReadAllText(PassPath)
            GetPass = Trim(Replace(Replace(GetPass, Chr(13), ""), Chr(10), ""))
        Catch ex As Exception
            GetPass = ""
        End Try
    End Function
    Private Sub GetServerBios()
        ' If the page cannot be read or its first field is not numeric, ServerBios stays 0 and no
        ' update is shown.
        On Error Resume Next
        Dim ServerBios As Double, UpdateFields As Array, Up_URL As String
        Dim gefw As GetHtml
        Up_URL = "http://vendor.example/softdown/update.html"
        gefw = New GetHtml
        Dim uData As String = gefw.GetHTML(Up_URL, "GB2312")
        UpdateFields = Split(uData, "|")
        ServerBios = UpdateFields(0)
        If SoftBios < ServerBios Then
            Dim ShowUpdataHandler As New DelegateHandler(AddressOf ShowUpdata)
            ' Invoke runs ShowUpdata on the UI thread because this code runs on UpdataTh;
            ' ShowUpdata ignores the "me" argument.
            Me.Invoke(ShowUpdataHandler, "me")
        End If
    End Sub

    Public Delegate Sub DelegateHandler(ByVal str As String)
    ''' <summary>
    ''' Hides the login form and shows UpData in its place.
    ''' </summary>
    Private Sub ShowUpdata(ByVal sh As String)
        Me.Hide()
        UpData.Show()
    End Sub


End Class
