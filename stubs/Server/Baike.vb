''' <summary>
''' Stand-in for Baidu Baike (baike.baidu.com): the entry page /view/&lt;id&gt;.htm (title
''' "&lt;entry&gt;_百度百科"; an unknown id gets a short page) and the view count
''' /api/lemmacnt/&lt;id&gt;?rec=1 ("id:&lt;id&gt;,rec:1,pv:&lt;n&gt;"), from data/baike.txt
''' (id|entry|views). Every entry page served adds one view.
''' </summary>
Public Module Baike
    ''' <summary>id → {id, entry, views}, read on first use.</summary>
    Private Entries As Dictionary(Of String, String())

    ''' <summary>The page's file name when the request goes to Baike under Folder, else "/" (no file name).</summary>
    Public Function Named(ByVal Request As StubRequest, ByVal Folder As String) As String
        If Request.Host <> "baike.baidu.com" OrElse Not Request.Path.StartsWith(Folder) Then Return "/"
        Return Request.Path.Substring(Request.Path.LastIndexOf("/"c) + 1)
    End Function

    Private Function Find(ByVal Id As String) As String()
        SyncLock Store.Lock
            If Entries Is Nothing Then
                Entries = New Dictionary(Of String, String())
                For Each R In Store.Rows("baike.txt")
                    Entries(R(0)) = R
                Next
            End If
            Dim Found As String() = Nothing
            Entries.TryGetValue(Id, Found)
            Return Found
        End SyncLock
    End Function

    Public Function Entry(ByVal Request As StubRequest) As Byte()
        Dim E As String() = Find(Named(Request, "/view/").Replace(".htm", ""))
        If E Is Nothing Then Return StubServer.Text("<html><body>error</body></html>")
        SyncLock Store.Lock
            E(2) = CStr(CLng(E(2)) + 1)
        End SyncLock
        Return StubServer.Text("<html><head><meta charset=""gb2312""><title>" & E(1) & "_百度百科</title></head>" & vbCrLf &
                               "<body><h1>" & E(1) & "</h1><div class=""lemma-summary"">" & E(1) & "：百度百科词条，编号 " & E(0) & "。</div></body></html>")
    End Function

    Public Function ViewCount(ByVal Request As StubRequest) As Byte()
        Dim Id As String = Named(Request, "/api/lemmacnt/")
        Dim E As String() = Find(Id)
        Return StubServer.Text("id:" & Id & ",rec:" & Request.Query("rec") & ",pv:" & If(E Is Nothing, "0", E(2)))
    End Function
End Module
