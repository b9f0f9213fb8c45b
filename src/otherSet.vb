''' <summary>
''' Picker of the pinyin and English queries, a 146×36 box in the top bar. A click opens its list.
''' Type 1 offers the syllable sets and writes the token P0 to P5 to _SelStr; type 2 offers the
''' patterns and writes AA, AB, AAB, ABB, AABB or ABAB. pinyin's timer reads _SelStr and clears it.
''' Types 0 (pinyin) and 3 (English) sit under the prefix box, offer no choice and only name the
''' parts of a name.
''' </summary>
Public Class otherSet
    Inherits UserControl
    Private SelStr As String = ""
    Private SelType As Integer = 0
    Private Caption As New Label
    Private SelMenu As New ContextMenuStrip

    Public Property _SelStr() As String
        Get
            Return SelStr
        End Get
        Set(ByVal value As String)
            SelStr = value
        End Set
    End Property

    Public Property _SelType() As Integer
        Get
            Return SelType
        End Get
        Set(ByVal value As Integer)
            SelType = value
            Call ShowType()
        End Set
    End Property

    Public Sub New()
        Me.Size = New Size(146, 36)
        Me.ContextMenuStrip = SelMenu
        With Caption
            .Dock = DockStyle.Fill
            .TextAlign = ContentAlignment.MiddleCenter
            .BackColor = Color.Transparent
        End With
        Me.Controls.Add(Caption)
        AddHandler Caption.Click, AddressOf Caption_Click
        Call ShowType()
    End Sub

    ''' <summary>
    ''' Caption and list of the type. The sets follow pinyin's P0 to P5 (all syllables, then the
    ''' syllables of one to five letters).
    ''' </summary>
    Private Sub ShowType()
        SelMenu.Items.Clear()
        Select Case SelType
            Case 0
                Caption.Text = "前缀 + 拼音 + 后缀"
            Case 1
                Caption.Text = "拼音类型 ▼"
                AddItem("全部拼音", "P0")
                AddItem("单字母拼音", "P1")
                AddItem("双字母拼音", "P2")
                AddItem("三字母拼音", "P3")
                AddItem("四字母拼音", "P4")
                AddItem("五字母拼音", "P5")
            Case 2
                Caption.Text = "组合模式 ▼"
                AddItem("AA   如 baba", "AA")
                AddItem("AB   如 bama", "AB")
                AddItem("AAB  如 babama", "AAB")
                AddItem("ABB  如 bamama", "ABB")
                AddItem("AABB 如 babamama", "AABB")
                AddItem("ABAB 如 bamabama", "ABAB")
            Case 3
                Caption.Text = "前缀 + 单词 + 后缀"
        End Select
    End Sub

    Private Sub AddItem(ByVal ItemText As String, ByVal Token As String)
        Dim Item As ToolStripItem = SelMenu.Items.Add(ItemText)
        Item.Tag = Token
        AddHandler Item.Click, AddressOf Item_Click
    End Sub

    Private Sub Item_Click(ByVal sender As Object, ByVal e As EventArgs)
        SelStr = sender.Tag
    End Sub

    Private Sub Caption_Click(ByVal sender As Object, ByVal e As EventArgs)
        If SelMenu.Items.Count > 0 Then SelMenu.Show(Me, New Point(0, Me.Height))
    End Sub
End Class
