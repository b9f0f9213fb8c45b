' Builds the byte answers of the account pages from Store's shared accounts, prices and settings,
' taking Store.Lock wherever prices are read or an account is added. Login checks, in order, the
' action, empty fields, an unknown user and the password; only then does it answer loginok or
' nomoney, with the price list appended. Prices are kept in hundredths and Yuan shows them with
' two decimals, so 6500 becomes 65.00. UpdateExe uses Reflection.Emit to write a one-method
' console program for the version in settings into a temporary folder, and keeps its bytes per
' version in UpdateExes under that dictionary's lock.
Imports System.Reflection
Imports System.Reflection.Emit

''' <summary>
''' Stand-in for the maker's account pages: login (userlogint.asp), the update check
''' (softdown/update.html and the two files UpData downloads), the support, status, account,
''' registration and ad pages. Answers come from Store (accounts, prices, settings).
''' </summary>
Public Module Accounts
    Private UpdateExes As New Dictionary(Of String, Byte())

    ''' <summary>`|com|6500|6500|cn|…`: suffix, new and renewal price in hundredths, in threes.</summary>
    Public Function PriceList() As String
        Dim List As String = ""
        SyncLock Store.Lock
            For Each P In Store.Prices
                List &= "|" & P.Key & "|" & P.Value(0) & "|" & P.Value(1)
            Next
        End SyncLock
        Return List
    End Function

    ''' <summary>userlogint.asp?action=login: a short message, or loginok/nomoney with the price list.</summary>
    Public Function Login(ByVal Request As StubRequest) As Byte()
        Dim UserId As String = Request.Query("userid"), Password As String = Request.Query("password")
        If Request.Query("action") <> "login" Then Return Text("参数错误")
        If Trim(UserId) = "" OrElse Trim(Password) = "" Then Return Text("用户名和密码不能为空")
        If Not Store.Accounts.ContainsKey(UserId) Then Return Text("用户名不存在")
        Dim Found As Account = Store.CheckAccount(UserId, Password)
        If Found Is Nothing Then Return Text("密码错误，请重新输入")
        If Found.Paid Then Return Text("loginok" & PriceList())
        ' 未购买：提示里的 \N 由 Login 换成换行
        Return Text("nomoney您好 " & Found.UserId & "，您使用的是未购买版本，部分功能受限。\N余额：" &
                    Yuan(Found.Balance) & "元。点确定打开购买页面。" & PriceList())
    End Function

    ''' <summary>softdown/update.html: `version|file` with the version from settings.txt.</summary>
    Public Function UpdateInfo() As Byte()
        Return Text(Store.Settings("version") & "|http://obrofen.example/softdown/update.exe")
    End Function

    ''' <summary>域名助理.exe.manifest for the version in settings.txt.</summary>
    Public Function Manifest() As Byte()
        Dim V As String = Store.Settings("version").PadLeft(8, "0"c)
        Dim Version As String = CInt(V.Substring(0, 2)) & "." & CInt(V.Substring(2, 2)) & "." & CInt(V.Substring(4, 2)) & "." & CInt(V.Substring(6))
        Return Text("<?xml version=""1.0"" encoding=""gb2312""?>" & vbCrLf &
                    "<assembly xmlns=""urn:schemas-microsoft-com:asm.v1"" manifestVersion=""1.0"">" & vbCrLf &
                    "  <assemblyIdentity version=""" & Version & """ name=""域名助理.exe"" type=""win32""/>" & vbCrLf &
                    "  <description>域名助理 " & Store.Settings("version") & "</description>" & vbCrLf &
                    "</assembly>" & vbCrLf)
    End Function

    ''' <summary>
    ''' update.exe: a small program built here for the version in settings.txt; run, it writes
    ''' the version to update.log beside itself.
    ''' </summary>
    Public Function UpdateExe() As Byte()
        Dim Version As String = Store.Settings("version")
        SyncLock UpdateExes
            If UpdateExes.ContainsKey(Version) Then Return UpdateExes(Version)
            Dim Folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "stub-update-" & Guid.NewGuid().ToString("N"))
            IO.Directory.CreateDirectory(Folder)
            Dim Builder As AssemblyBuilder = AppDomain.CurrentDomain.DefineDynamicAssembly(New AssemblyName("update"), AssemblyBuilderAccess.Save, Folder)
            Dim Holder As TypeBuilder = Builder.DefineDynamicModule("update", "update.exe").DefineType("Update", TypeAttributes.Public Or TypeAttributes.Abstract Or TypeAttributes.Sealed)
            Dim Main As MethodBuilder = Holder.DefineMethod("Main", MethodAttributes.Public Or MethodAttributes.Static, GetType(Void), Type.EmptyTypes)
            Dim IL As ILGenerator = Main.GetILGenerator()
            IL.Emit(OpCodes.Call, GetType(Assembly).GetMethod("GetEntryAssembly"))
            IL.Emit(OpCodes.Callvirt, GetType(Assembly).GetProperty("Location").GetGetMethod())
            IL.Emit(OpCodes.Ldstr, ".log")
            IL.Emit(OpCodes.Call, GetType(IO.Path).GetMethod("ChangeExtension"))
            IL.Emit(OpCodes.Ldstr, Version)
            IL.Emit(OpCodes.Call, GetType(IO.File).GetMethod("WriteAllText", {GetType(String), GetType(String)}))
            IL.Emit(OpCodes.Ret)
            Holder.CreateType()
            Builder.SetEntryPoint(Main, PEFileKinds.ConsoleApplication)
            Builder.Save("update.exe")
            UpdateExes(Version) = IO.File.ReadAllBytes(IO.Path.Combine(Folder, "update.exe"))
            IO.Directory.Delete(Folder, True)
            Return UpdateExes(Version)
        End SyncLock
    End Function

    ''' <summary>SupportSoft.asp?pagecode=user@password: the purchase page of the account.</summary>
    Public Function Support(ByVal Request As StubRequest) As Byte()
        Dim Code As String() = (Request.Query("pagecode") & "@").Split("@"c)
        Dim Found As Account = Store.CheckAccount(Code(0), Code(1))
        If Found Is Nothing Then Return Page("购买软件", "<p>用户名或密码错误</p>")
        Return Page("购买软件", "<p>用户：" & Found.UserId & "</p><p>状态：" & If(Found.Paid, "已购买", "未购买") &
                    "</p><p>余额：" & Yuan(Found.Balance) & "元</p>")
    End Function

    ''' <summary>bootom.asp?userid&amp;password(MD5): the status strip's one line.</summary>
    Public Function Status(ByVal Request As StubRequest) As Byte()
        Dim Found As Account = Store.CheckAccount(Request.Query("userid"), Request.Query("password"))
        If Found Is Nothing Then Return Page("状态", "未登录")
        Return Page("状态", "用户：" & Found.UserId & "　余额：" & Yuan(Found.Balance) & "元　" & If(Found.Paid, "已购买", "未购买版本") &
                    "　抢注任务：" & Found.RobList.Count & "　已注册域名：" & Found.Domains.Count)
    End Function

    ''' <summary>myinfo.asp?userid&amp;password(MD5): the account page.</summary>
    Public Function MyInfo(ByVal Request As StubRequest) As Byte()
        Dim Found As Account = Store.CheckAccount(Request.Query("userid"), Request.Query("password"))
        If Found Is Nothing Then Return Page("我的资料", "<p>请先登录</p>")
        Return Page("我的资料", "<table><tr><td>用户名</td><td>" & Found.UserId & "</td></tr><tr><td>余额</td><td>" &
                    Yuan(Found.Balance) & "元</td></tr><tr><td>软件</td><td>" & If(Found.Paid, "已购买", "未购买") &
                    "</td></tr><tr><td>已注册域名</td><td>" & String.Join("，", Found.Domains) & "</td></tr></table>")
    End Function

    ''' <summary>
    ''' clientreg.asp: the registration form; its POST adds an account. The way back to Login is a
    ''' link holding checkuser_Cli and #.
    ''' </summary>
    Public Function Register(ByVal Request As StubRequest) As Byte()
        Dim Back As String = "<p><a href=""http://" & Request.Host & "/cilent120501/clientreg.asp?act=checkuser_Cli#login"">返回登录</a></p>"
        Dim Message As String = ""
        If Request.Form.Count > 0 Then
            Dim UserId As String = Trim(Request.Form("userid")), Password As String = Request.Form("password")
            SyncLock Store.Lock
                If UserId = "" OrElse Password = "" Then
                    Message = "用户名和密码不能为空"
                ElseIf Password <> Request.Form("password2") Then
                    Message = "两次输入的密码不一致"
                ElseIf Store.Accounts.ContainsKey(UserId) Then
                    Message = "用户名已存在"
                Else
                    Store.Accounts(UserId) = New Account With {.UserId = UserId, .Password = Password}
                    Return Page("注册成功", "<p>用户 " & UserId & " 注册成功，请返回软件登录。</p>" & Back)
                End If
            End SyncLock
        End If
        Return Page("用户注册", "<p>" & Message & "</p><form method=""post"" action=""clientreg.asp"">" &
                    "<p>用户名 <input name=""userid""></p><p>密码 <input type=""password"" name=""password""></p>" &
                    "<p>确认密码 <input type=""password"" name=""password2""></p><p><input type=""submit"" value=""注册""></p></form>" & Back)
    End Function

    ''' <summary>softad.asp: the main window's ad page with the current prices.</summary>
    Public Function Ad() As Byte()
        Dim Rows As String = ""
        SyncLock Store.Lock
            For Each P In Store.Prices
                Rows &= "<tr><td>." & P.Key & "</td><td>" & Yuan(P.Value(0)) & "元</td><td>" & Yuan(P.Value(1)) & "元</td></tr>"
            Next
        End SyncLock
        Return Page("域名助理", "<p>域名助理 " & Store.Settings("version") & "</p><table><tr><th>后缀</th><th>注册</th><th>续费</th></tr>" & Rows & "</table>")
    End Function

    Private Function Yuan(ByVal Hundredths As Long) As String
        Return (Hundredths / 100).ToString("0.00")
    End Function

    Private Function Page(ByVal Title As String, ByVal Body As String) As Byte()
        Return Text("<html><head><meta http-equiv=""Content-Type"" content=""text/html; charset=gb2312""><title>" & Title &
                    "</title></head><body>" & Body & "</body></html>")
    End Function
End Module
