''' <summary>
''' Loading strip shown while a page loads: _LoadInfo is its text, _TimerRun moves its marker,
''' _ShowBgPIc draws the strip's background picture.
''' </summary>
Public Class loading
    Inherits UserControl
    Private WithEvents InfoLabel As New Label
    Private Marker As New ProgressBar

    Public Sub New()
        Marker.Style = ProgressBarStyle.Marquee
        Marker.Dock = DockStyle.Left
        Marker.Width = 60
        Marker.Visible = False
        InfoLabel.Dock = DockStyle.Fill
        InfoLabel.TextAlign = ContentAlignment.MiddleLeft
        ' Docking is laid out from the last control added, so Marker takes a 60-pixel strip at the
        ' left edge first and InfoLabel fills what remains.
        Me.Controls.Add(InfoLabel)
        Me.Controls.Add(Marker)
        Me.BackgroundImageLayout = ImageLayout.Stretch
    End Sub
    Public Property _LoadInfo() As String
        Get
            Return InfoLabel.Text
        End Get
        Set(ByVal value As String)
            InfoLabel.Text = value
        End Set
    End Property
    Public Property _TimerRun() As Boolean
        Get
            ' Hiding the marker undocks its strip, so the label then spans the whole control.
            Return Marker.Visible
        End Get
        Set(ByVal value As Boolean)
            Marker.Visible = value
        End Set
    End Property
    Public Property _ShowBgPIc() As Boolean
        Get
            Return Me.BackgroundImage IsNot Nothing
        End Get
        Set(ByVal value As Boolean)
            ' The label turns transparent so the picture shows behind its text. When the picture
            ' is removed, the label returns to the control's own back colour.
            Me.BackgroundImage = If(value, My.Resources.light, Nothing)
            InfoLabel.BackColor = If(value, Color.Transparent, Me.BackColor)
        End Set
    End Property
End Class
