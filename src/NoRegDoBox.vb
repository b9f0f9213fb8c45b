''' <summary>
''' Order box of a free domain name: the callers fill the name and prices; the user picks the years
''' and the domain password and registers the name (domain_reg.asp?action=softdoreg, as RobDomain's
''' DoRegFn). The total is the new price plus the renewal price of each further year. The callers'
''' MouseDown hides the box from its top-right 32×32 corner (marked ×) and drags it elsewhere.
''' </summary>
Public Class NoRegDoBox
    Inherits UserControl
    Private DomainInfo As String = ""
    Private DomainPrice As String = ""
    Private NewPrice As Double = 0
    Private RePrice As Double = 0
    Private ThisDomain As String = ""
    Friend InfoLabel As Label
    Friend PriceLabel As Label
    Friend WithEvents YearBox As ComboBox
    Friend PassBox As TextBox
    Friend WithEvents RegButton As Button

    Public Property _DomainInfo() As String
        Get
            Return DomainInfo
        End Get
        Set(ByVal value As String)
            DomainInfo = value
            ' These two setters also update their labels, so callers set text through the
            ' properties, not the fields.
            InfoLabel.Text = value
        End Set
    End Property
    Public Property _DomainPrice() As String
        Get
            Return DomainPrice
        End Get
        Set(ByVal value As String)
            DomainPrice = value
            PriceLabel.Text = value
        End Set
    End Property
    Public Property _NewPrice() As Double
        Get
            Return NewPrice
        End Get
        Set(ByVal value As Double)
            ' Setting a price does not refresh the total; only a change of the year choice does.
            NewPrice = value
        End Set
    End Property
    Public Property _RePrice() As Double
        Get
            Return RePrice
        End Get
        Set(ByVal value As Double)
            RePrice = value
        End Set
    End Property
    Public Property _ThisDomain() As String
        Get
            Return ThisDomain
        End Get
        Set(ByVal value As String)
            ' The total is recomputed here only when the year choice was not already the first,
            ' because setting SelectedIndex to its current value raises no SelectedIndexChanged.
            ThisDomain = value
            '新的域名从一年算起
            YearBox.SelectedIndex = 0
        End Set
    End Property
    Public Property _Vistable() As Boolean
        Get
            Return Me.Visible
        End Get
        Set(ByVal value As Boolean)
            Me.Visible = value
        End Set
    End Property

    Public Sub New()
        Me.BackColor = Color.White
        Me.BorderStyle = BorderStyle.FixedSingle
        Me.Size = New Size(392, 202)
        Dim Title As New Label With {.Text = "域名注册", .Left = 10, .Top = 8, .AutoSize = True, .Font = New Font(Me.Font, FontStyle.Bold)}
        InfoLabel = New Label With {.Left = 20, .Top = 44, .Size = New Size(350, 20)}
        Dim YearLabel As New Label With {.Text = "注册年限：", .Left = 20, .Top = 77, .AutoSize = True}
        YearBox = New ComboBox With {.Left = 100, .Top = 74, .Width = 80, .DropDownStyle = ComboBoxStyle.DropDownList}
        For i As Integer = 1 To 10
            YearBox.Items.Add(i & "年")
        Next
        ' This raises the change event while NewPrice is still 0, so no total is written yet.
        YearBox.SelectedIndex = 0
        Dim PassLabel As New Label With {.Text = "域名密码：", .Left = 20, .Top = 109, .AutoSize = True}
        PassBox = New TextBox With {.Left = 100, .Top = 106, .Width = 160, .Text = "12345678"}
        PriceLabel = New Label With {.Left = 20, .Top = 142, .Size = New Size(240, 20), .ForeColor = Color.Red}
        RegButton = New Button With {.Text = "立即注册", .Left = 280, .Top = 160, .Size = New Size(93, 28)}
        Me.Controls.AddRange(New Control() {Title, InfoLabel, YearLabel, YearBox, PassLabel, PassBox, PriceLabel, RegButton})
    End Sub

    ''' <summary>
    ''' The × is drawn at Width - 28, inside the 32×32 corner that the callers' MouseDown treats as
    ''' close; a new Font is made on every paint.
    ''' </summary>
    Private Sub NoRegDoBox_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        '右上角关闭
        e.Graphics.DrawString("×", New Font(Me.Font.FontFamily, 14), Brushes.Gray, Me.Width - 28, 2)
    End Sub

    ''' <summary>选择的年数。</summary>
    Friend ReadOnly Property Years() As Integer
        Get
            ' Item index i - 1 stands for i years: index 0 gives 1, index 9 gives 10.
            Return YearBox.SelectedIndex + 1
        End Get
    End Property

    ''' <summary>
    ''' Example: NewPrice 55, RePrice 60 and 3 years give 55 + 60 × 2 = 175, shown as "总价：175元".
    ''' With NewPrice 0 the label keeps its text.
    ''' </summary>
    Private Sub YearBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles YearBox.SelectedIndexChanged
        '总价 = 新注册价 + 续费价 ×（年数 - 1）
        If NewPrice > 0 Then _DomainPrice = "总价：" & (NewPrice + RePrice * (Years - 1)) & "元"
    End Sub

    Private Sub RegButton_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RegButton.Click
        ' The request carries the account name, the MD5X digest of its password, the domain, the
        ' year count and the trimmed domain password as query values.
        Dim UrlStr As String = "http://domainhost.example/softcilent/domain_reg.asp?action=softdoreg&userid=" & CUSER & "&password=" & MD5X(CPASS, 32) & "&domain=" & ThisDomain & "&years=" & Years & "&dopwd=" & Trim(PassBox.Text)
        Dim GetUrlstr As New GetHtml
        ' Val reads the leading number of the trimmed reply. A failed fetch ("NOHTML…") or any
        ' other text gives 0 and so ErrInfo's unknown-error message. Only 1000 hides the box;
        ' after any other code it stays open for another try.
        Dim GetDoResult As String = Trim(GetUrlstr.GetHTML(UrlStr, "GB2312"))
        MsgBox(ErrInfo(Val(GetDoResult)))
        If Val(GetDoResult) = 1000 Then _Vistable = False
    End Sub
End Class
