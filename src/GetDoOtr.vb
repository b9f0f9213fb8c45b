''' <summary>
''' SEO figures of a domain name, read from the sites whose pages the grids open.
''' </summary>
Module GetDoOtr
    '百度收录（第9列）
    Public Function GETOTPR(ByVal DomainName As String) As String
        ' The count is the text between the marker phrase and the next "个"; "0" when the phrase is
        ' absent.
        Return GetFigure("http://www.baidu.com/s?wd=" & DomainName, "百度为您找到相关结果约", "个", "0")
    End Function

    '百度反链|谷歌收录|百度权重（第10、11、7列）
    Public Function GETBDPR(ByVal DomainName As String) As String
        ' Three separate fetches, any of which can alone come back as "获取失败"; the parts keep the
        ' order backlinks, Google count, weight.
        Dim BdLink As String = GetFigure("http://www.baidu.com/s?wd=domain%3A" & DomainName, "百度为您找到相关结果约", "个", "0")
        Dim GgInc As String = GetFigure("http://www.google.com.hk/search?client=aff-cs-360chromium&ie=UTF-8&q=site%3A" & DomainName, "找到约", "条结果", "0")
        Dim BdPr As String = GetFigure("http://www.aizhan.com/baidu/www." & DomainName & "/", "百度权重：<span>", "</span>", "0")
        Return BdLink & "|" & GgInc & "|" & BdPr
    End Function

    '谷歌权重（第8列）
    Public Function GETGGPR(ByVal DomainName As String) As String
        Return GetFigure("http://pr.aizhan.com/?url=www." & DomainName, "PR值：<span>", "</span>", "0")
    End Function

    '备案信息（第12列），RowNo：批量查询结果的第几行
    Public Function GETBAVAl(ByVal DomainName As String, ByVal RowNo As Integer) As String
        ' RowNo picks which "icp" cell of the batch page to read; "未备案" when the page has fewer.
        Return GetFigure("http://www.icpchaxun.com/piliang.aspx?domains=" & DomainName, "<td class=""icp"">", "</td>", "未备案", RowNo)
    End Function

    '单词含有域名不能用的字符时为True
    Public Function HasBadChar(ByVal Word As String) As Boolean
        ' True unless the word is letter-digit groups joined by single hyphens: "ab-c1" gives
        ' False, while "-ab", "a--b" and "" give True.
        Return Not Text.RegularExpressions.Regex.IsMatch(Word, "^[A-Za-z0-9]+(-[A-Za-z0-9]+)*$")
    End Function

    '取网页中Before与After之间的第Nth个数值，没有则为NoneValue
    Private Function GetFigure(ByVal Url As String, ByVal Before As String, ByVal After As String, ByVal NoneValue As String, Optional ByVal Nth As Integer = 1) As String
        Dim MyGet As New GetHtml
        Dim Html As String = MyGet.GetHTML(Url, "GB2312")
        If Html.StartsWith("NOHTML") Then Return "获取失败"
        ' Parts(0) is the text before the first marker, so Parts(Nth) starts after the Nth one.
        ' With Nth 2 and two markers, UBound is 2 and the figure is cut at the first After that
        ' follows.
        Dim Parts As Array = Split(Html, Before)
        If UBound(Parts) < Nth Then Return NoneValue
        Return Trim(Split(Parts(Nth), After)(0))
    End Function
End Module
