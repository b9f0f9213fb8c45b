''' <summary>
''' Painted background of a borderless window: Body_Bg_C inside three border lines. A press in the
''' top 50 pixels drags _NowShowForm; a press on an edge resizes it.
''' </summary>
Public Class MyFormBg
    Inherits UserControl
    Private NowShowForm As Form
    Private BodyColor As Color = Color.White
    Private LineC1 As Color = Color.FromArgb(24, 72, 120)
    Private LineC2 As Color = Color.FromArgb(158, 184, 209)
    Private LineC3 As Color = Color.FromArgb(0, 78, 152)
    ''' <summary>
    ''' Widths of the three frame lines, outermost first; each line is drawn inside the ones before
    ''' it.
    ''' </summary>
    Private LineW1 As Integer = 1
    Private LineW2 As Integer = 1
    Private LineW3 As Integer = 1

    Public Sub New()
        ' ResizeRedraw repaints the whole control on a resize, so the frame is drawn at the new
        ' edges instead of only over the newly exposed strip.
        Me.DoubleBuffered = True
        Me.ResizeRedraw = True
    End Sub
    Public Property _NowShowForm() As Form
        Get
            Return NowShowForm
        End Get
        Set(ByVal value As Form)
            NowShowForm = value
        End Set
    End Property
    Public Property Body_Bg_C() As Color
        Get
            Return BodyColor
        End Get
        Set(ByVal value As Color)
            BodyColor = value
            ' Only the body colour repaints at once; new line colours and widths appear at the
            ' next repaint.
            Me.Invalidate()
        End Set
    End Property
    Public Property Form_line_c1() As Color
        Get
            Return LineC1
        End Get
        Set(ByVal value As Color)
            LineC1 = value
        End Set
    End Property
    Public Property Form_line_c2() As Color
        Get
            Return LineC2
        End Get
        Set(ByVal value As Color)
            LineC2 = value
        End Set
    End Property
    Public Property Form_line_c3() As Color
        Get
            Return LineC3
        End Get
        Set(ByVal value As Color)
            LineC3 = value
        End Set
    End Property
    Public Property Form_line_w1() As Integer
        Get
            Return LineW1
        End Get
        Set(ByVal value As Integer)
            LineW1 = value
        End Set
    End Property
    Public Property Form_line_w2() As Integer
        Get
            Return LineW2
        End Get
        Set(ByVal value As Integer)
            LineW2 = value
        End Set
    End Property
    Public Property Form_line_w3() As Integer
        Get
            Return LineW3
        End Get
        Set(ByVal value As Integer)
            LineW3 = value
        End Set
    End Property

    Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
        MyBase.OnPaint(e)
        Dim Inset As Integer = 0
        ' Inset grows by each width, so with the default widths of 1 the three rectangles start 0,
        ' 1 and 2 pixels in. Inset pen alignment keeps each stroke inside its rectangle.
        For Each Line In {New KeyValuePair(Of Color, Integer)(LineC1, LineW1), New KeyValuePair(Of Color, Integer)(LineC2, LineW2), New KeyValuePair(Of Color, Integer)(LineC3, LineW3)}
            Using LinePen As New Pen(Line.Key, Line.Value)
                LinePen.Alignment = Drawing2D.PenAlignment.Inset
                e.Graphics.DrawRectangle(LinePen, Inset, Inset, Me.Width - 2 * Inset, Me.Height - 2 * Inset)
            End Using
            Inset += Line.Value
        Next
        Using BodyBrush As New SolidBrush(BodyColor)
            ' The body leaves a 53-pixel top band for the title buttons and 11 pixels on the other
            ' sides, ending at Height - 11 like FormSet's status strip.
            e.Graphics.FillRectangle(BodyBrush, 11, 53, Me.Width - 22, Me.Height - 64)
        End Using
    End Sub

    Private Sub MyFormBg_MouseDown(ByVal sender As Object, ByVal e As MouseEventArgs) Handles Me.MouseDown
        If NowShowForm Is Nothing Or e.Button <> MouseButtons.Left Then Exit Sub
        Dim HitId As Integer = 0
        ' A press within 5 pixels of an edge picks that edge, and near two edges the corner wins:
        ' X 2 with Y 3 gives HTTOPLEFT.
        If e.Y < 5 Then HitId = HTTOP
        If e.Y > Me.Height - 5 Then HitId = HTBOTTOM
        If e.X < 5 Then HitId = If(HitId = HTTOP, HTTOPLEFT, If(HitId = HTBOTTOM, HTBOTTOMLEFT, HTLEFT))
        If e.X > Me.Width - 5 Then HitId = If(HitId = HTTOP, HTTOPRIGHT, If(HitId = HTBOTTOM, HTBOTTOMRIGHT, HTRIGHT))
        ' An edge press lets Windows resize the form, even when it is maximised. A press elsewhere
        ' in the top 50 pixels moves the form, which DoDrag skips when it is maximised.
        If HitId <> 0 Then
            ReleaseCapture()
            SendMessage(NowShowForm.Handle, WM_NCLBUTTONDOWN, HitId, 0)
        ElseIf e.Y < 50 Then
            DoDrag(NowShowForm)
        End If
    End Sub
End Class
