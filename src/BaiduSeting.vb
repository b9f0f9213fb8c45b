''' <summary>
''' Settings panel of the Baike query. _ChaPara gives baidu's Button2 six "|" fields: title lengths
''' ("2,3,4"), title filter (1 Chinese, 2 single-byte, 3 either), id mode (1 count up, 2 resume after
''' the stored id, 3 random), the fourth field (kept as set), pinyin lengths (",1,2,") and suffixes
''' (".com,.cn"). Set takes the same fields; an item of a list names a box by its value or by its
''' number (1 = the first box), as the designer's "2,3,4|3|1|1|1,2|1" does.
''' </summary>
Public Class BaiduSeting
    Inherits UserControl
    ''' <summary>
    ''' Holds the fourth "|" field unchanged from Set to Get; no control shows or edits it, so it
    ''' stays "1" until Set replaces it.
    ''' </summary>
    Private Para4 As String = "1"
    Friend TitleLens(7) As CheckBox       '词条字数 1-8
    Friend TitleTypes(2) As RadioButton   '词条类型
    Friend IdModes(2) As RadioButton      '词条ID方式
    Friend PinLens(14) As CheckBox        '域名长度 1-15
    Friend Suffixes(6) As CheckBox        '域名后缀
    Friend WithEvents OkButton As Button

    Public Property _ChaPara() As String
        Get
            ' Example: boxes 2, 3 and 4 ticked, the second type, the first id mode, length boxes 1
            ' and 2 and ".com" give "2,3,4|2|1|1|,1,2,|.com". The length list is always wrapped in
            ' commas, so with none ticked it reads ",,", and Picked gives "" for a group with
            ' nothing chosen.
            Return Checked(TitleLens) & "|" & Picked(TitleTypes) & "|" & Picked(IdModes) & "|" & Para4 & "|," & Checked(PinLens) & ",|" & Checked(Suffixes)
        End Get
        Set(ByVal value As String)
            ' The value needs at least six "|" fields, or WZ(5) is out of range; fields after the
            ' sixth are ignored.
            Dim WZ As Array = Split(value, "|")
            Tick(TitleLens, WZ(0))
            Pick(TitleTypes, WZ(1))
            Pick(IdModes, WZ(2))
            Para4 = WZ(3)
            Tick(PinLens, WZ(4))
            Tick(Suffixes, WZ(5))
        End Set
    End Property

    Public Sub New()
        Me.BackColor = Color.White
        Me.BorderStyle = BorderStyle.FixedSingle
        Me.Size = New Size(760, 370)
        Dim Box1 As GroupBox = NewBox("词条字数", 10)
        For i As Integer = 0 To 7
            ' The Tag is the value Checked writes and Tick matches; here it equals the box's
            ' position, so "3" ticks the third box either way.
            TitleLens(i) = NewCheck(Box1, i, CStr(i + 1) & "字", CStr(i + 1))
        Next
        Dim Box2 As GroupBox = NewBox("词条类型", 70)
        Dim TypeNames() As String = {"纯中文", "纯字母数字", "纯中文或纯字母数字"}
        For i As Integer = 0 To 2
            TitleTypes(i) = New RadioButton With {.Text = TypeNames(i), .Left = 10 + i * 150, .Top = 20, .AutoSize = True}
            Box2.Controls.Add(TitleTypes(i))
        Next
        Dim Box3 As GroupBox = NewBox("词条ID", 130)
        Dim ModeNames() As String = {"从1开始顺序查询", "接上次查询继续", "随机抽取"}
        For i As Integer = 0 To 2
            IdModes(i) = New RadioButton With {.Text = ModeNames(i), .Left = 10 + i * 150, .Top = 20, .AutoSize = True}
            Box3.Controls.Add(IdModes(i))
        Next
        Dim Box4 As GroupBox = NewBox("域名长度（全拼或简拼的字母数）", 190)
        For i As Integer = 0 To 14
            PinLens(i) = NewCheck(Box4, i, CStr(i + 1), CStr(i + 1))
        Next
        Dim Box5 As GroupBox = NewBox("域名后缀", 250)
        Dim SuffixNames() As String = {".com", ".net", ".cn", ".com.cn", ".org", ".cc", ".info"}
        For i As Integer = 0 To 6
            ' Suffix boxes are 80 wide and tagged with their text, so Tick ticks ".cn" for either
            ' ".cn" or its position "3".
            Suffixes(i) = NewCheck(Box5, i, SuffixNames(i), SuffixNames(i), 80)
        Next
        OkButton = New Button With {.Text = "确定", .Left = 660, .Top = 320, .Size = New Size(80, 25)}
        Me.Controls.Add(OkButton)
    End Sub
    Private Sub OkButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OkButton.Click
        ' Hiding saves nothing; the choices stay in the controls and are read back through
        ' _ChaPara.
        Me.Visible = False
    End Sub

    Private Function NewBox(ByVal Title As String, ByVal Top As Integer) As GroupBox
        Dim Box As New GroupBox With {.Text = Title, .Left = 10, .Top = Top, .Size = New Size(738, 52)}
        Me.Controls.Add(Box)
        Return Box
    End Function
    Private Function NewCheck(ByVal Box As GroupBox, ByVal i As Integer, ByVal Text As String, ByVal Value As String, Optional ByVal Width As Integer = 46) As CheckBox
        ' Each box sits Width + 2 to the right of the one before: with the default 46, i = 7
        ' starts at 10 + 7 × 48 = 346.
        Dim Check As New CheckBox With {.Text = Text, .Tag = Value, .Left = 10 + i * (Width + 2), .Top = 20, .Width = Width}
        Box.Controls.Add(Check)
        Return Check
    End Function

    ''' <summary>The values of the ticked boxes joined by ",".</summary>
    Private Function Checked(ByVal Boxes() As CheckBox) As String
        Return Join(Boxes.Where(Function(B) B.Checked).Select(Function(B) CStr(B.Tag)).ToArray(), ",")
    End Function
    Private Function Picked(ByVal Radios() As RadioButton) As String
        For i As Integer = 0 To UBound(Radios)
            If Radios(i).Checked Then Return CStr(i + 1)
        Next
        Return ""
    End Function
    Private Sub Tick(ByVal Boxes() As CheckBox, ByVal List As String)
        ' Wrapping the list in commas makes only whole items match: in ",12," the item "1" is not
        ' found, and ",,1,2,," from Get still holds ",1," and ",2,".
        Dim Items As String = "," & List & ","
        For i As Integer = 0 To UBound(Boxes)
            ' Every box is set, not only ticked, so a box whose value and position are both absent
            ' is cleared.
            Boxes(i).Checked = InStr(Items, "," & CStr(Boxes(i).Tag) & ",") > 0 Or InStr(Items, "," & CStr(i + 1) & ",") > 0
        Next
    End Sub
    Private Sub Pick(ByVal Radios() As RadioButton, ByVal Value As String)
        For i As Integer = 0 To UBound(Radios)
            ' A value matching no position, such as "" or "4", clears the whole group.
            Radios(i).Checked = (CStr(i + 1) = Value)
        Next
    End Sub
End Class
